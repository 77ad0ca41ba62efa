' Shows food prescription age categories in a grid and lets the user add, edit and delete them. On
' load, Initialize fills the WIC status lookup from the local reference cache and the age
' categories from the participant service's XML. DisplayData then turns each category into a row
' of display strings and binds that table to the grid. Table rows are kept in the same order as
' mAgeCategories, so the grid's current row number is used as an index into both. Add and edit
' change both lists in place, while delete removes the item from the collection and rebuilds the
' whole table. Initialize must run before any row is built, because each row's WIC status text is
' looked up in mWicStatuses.
Imports WIC.Common
Imports WIC.Windows.Common


Public Class frmAgeCategories : Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

#Region "Constants"

    Private Const FormTitle As String = "Maintain Food Prescription Age Category"

    ''' <summary>
    ''' These headings serve as the DataColumn names in DisplayData and as the column mapping names
    ''' in AddTableStyle, so a change must match in both places or the styled column will not bind.
    ''' </summary>
    Private Const WicStatusHeading As String = "WIC Category"
    Private Const AgeCategoryColumnHeading As String = "Age Category"
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const MinAgeColumnHeading As String = "Minimum Age"
    Private Const MaxAgeColumnHeading As String = "Maximum Age"
    Private Const AgeMethodCodeMonths As String = "M"
    Private Const AgeMethodCodeInYears As String = "Y"
    Private Const Months As String = "Month(s)"
    Private Const Years As String = "Year(s)"
    ''' <summary>
    ''' Widths passed to GuiUtils.AddColumnToTableStyle for the matching columns, in the same order
    ''' as the headings above.
    ''' </summary>
    Private Const WicStatusColumnWidth As Integer = 150
    Private Const AgeCategoryColumnWidth As Integer = 75
    Private Const DescriptionColumnWidth As Integer = 200
    Private Const MinAgeColWidth As Integer = 100
    Private Const MaxAgeColWidth As Integer = 100

#End Region

#Region "Class level variables"

    Private mResourceManager As New ResourceManager()
    ''' <summary>
    ''' The source list behind the grid; index n here is the same category as row n of mDataTable.
    ''' </summary>
    Private mAgeCategories As New AgeCategories()
    ''' <summary>
    ''' Lookup list searched by GetWicStatusDescription to turn a status code into display text.
    ''' </summary>
    Private mWicStatuses As New WicStatuses()
    ''' <summary>
    ''' Replaced with a new table on every DisplayData call and appended to or edited in place by
    ''' the add and edit handlers.
    ''' </summary>
    Private mDataTable As New DataTable()
    ''' <summary>
    ''' Stays Nothing until the first AddTableStyle call, which creates it once so the grid never
    ''' receives duplicate styles.
    ''' </summary>
    Private mTableStyle As DataGridTableStyle

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads both lookup collections, so it must run before DisplayData or the add and edit
    ''' handlers build any rows.
    ''' </summary>
    Private Sub Initialize()
        Dim data As String
        Dim localReferenceData As New WIC.LocalCache.LocalReferenceData()

        localReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.WicStatus, WIC.Common.Mapping.WicStatusMapping.GetMappings, CType(mWicStatuses, DRALENIA.BPDS.BusinessObjectCollection), Nothing, False)
        localReferenceData = Nothing

        Dim xlator As New DRALENIA.BPDS.DataAccess.Translator
        ' The service returns the age categories as an XML string, and the translator fills
        ' mAgeCategories from it.
        data = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetAgeCategories()
        xlator.fromXML(data, CType(mAgeCategories, DRALENIA.BPDS.BusinessObjectCollection))
    End Sub

    Private Sub DisplayData()

        mDataTable = Nothing

        ' The table name "data" must equal mTableStyle.MappingName, or the grid ignores the style
        ' and shows default columns.
        mDataTable = New DataTable("data")

        ' create table header
        Dim wicStatusColumn As New DataColumn(WicStatusHeading, Type.GetType("System.String"))
        Dim ageCategoryColumn As New DataColumn(AgeCategoryColumnHeading, Type.GetType("System.String"))
        Dim descriptionColumn As New DataColumn(DescriptionColumnHeading, Type.GetType("System.String"))
        Dim minAgeColumn As New DataColumn(MinAgeColumnHeading, Type.GetType("System.String"))
        Dim maxAgeColumn As New DataColumn(MaxAgeColumnHeading, Type.GetType("System.String"))

        mDataTable.Columns.Add(wicStatusColumn)
        mDataTable.Columns.Add(ageCategoryColumn)
        mDataTable.Columns.Add(descriptionColumn)
        mDataTable.Columns.Add(minAgeColumn)
        mDataTable.Columns.Add(maxAgeColumn)

        ' Rows are added in collection order, which keeps row numbers aligned with mAgeCategories
        ' indexes.
        For Each item As AgeCategory In mAgeCategories
            Dim row As DataRow = mDataTable.NewRow

            row.Item(0) = GetWicStatusDescription(item.WicStatusCode)
            row.Item(1) = item.AgeCategoryId
            row.Item(2) = item.Description
            ' Only "M" selects months, and any other code, including "Y", shows years. For
            ' example, MinAge 6 with code "M" shows "6 Month(s)", and MinAge 2 with code "Y" shows
            ' "2 Year(s)".
            If item.AgeMethodCode <> AgeMethodCodeMonths Then
                row.Item(3) = item.MinAge & " " & Years
                row.Item(4) = item.MaxAge & " " & Years
            Else
                row.Item(3) = item.MinAge & " " & Months
                row.Item(4) = item.MaxAge & " " & Months
            End If
            mDataTable.Rows.Add(row)
        Next

        ' Clearing the DataSource first makes the grid drop the old table before it binds the new
        ' one.
        dgAgeCategories.DataSource = Nothing
        dgAgeCategories.DataSource = mDataTable
        dgAgeCategories.Refresh()

        ' Also rebinds the grid, and creates the style the first time only.
        AddTableStyle()

    End Sub

    ''' <summary>
    ''' Searches the status list with a single equality filter on WicStatusCode and returns the
    ''' description of the first match.
    ''' </summary>
    Private Function GetWicStatusDescription(ByVal wicStatusCode As String) As String
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, wicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
        Dim wicStatuses As WicStatuses = CType(mWicStatuses.Search(filters), WicStatuses)
        filters = Nothing
        Return wicStatuses(0).Description
    End Function

    ''' <summary>
    ''' On later calls the style block is skipped, and only the navigation setting and the rebinding
    ''' are done again.
    ''' </summary>
    Private Sub AddTableStyle()
        ' Create Table Style if we have not created one yet
        If (mTableStyle Is Nothing) Then
            mTableStyle = New DataGridTableStyle
            mTableStyle.MappingName = "data"

            mTableStyle.RowHeadersVisible = False
            mTableStyle.ReadOnly = False
            ' Sorting stays off so grid row numbers keep matching collection indexes, which the
            ' edit and delete handlers rely on.
            mTableStyle.AllowSorting = False

            ' Add Columns 
            GuiUtils.AddColumnToTableStyle(mTableStyle, WicStatusHeading, WicStatusHeading, WicStatusColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, AgeCategoryColumnHeading, AgeCategoryColumnHeading, AgeCategoryColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, DescriptionColumnHeading, DescriptionColumnHeading, DescriptionColumnWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, MinAgeColumnHeading, MinAgeColumnHeading, MinAgeColWidth, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(mTableStyle, MaxAgeColumnHeading, MaxAgeColumnHeading, MaxAgeColWidth, "", HorizontalAlignment.Left, False)

            ' Add the tablestyle to the dgAgeCategories grid Control
            dgAgeCategories.TableStyles.Add(mTableStyle)
        End If

        ' Set the Data Source for the datagrid control
        dgAgeCategories.AllowNavigation = False
        dgAgeCategories.DataSource = Nothing
        dgAgeCategories.DataSource = mDataTable

        ' Refresh the data grid
        dgAgeCategories.Refresh()

    End Sub

#End Region

#Region "Form events"

    ''' <summary>
    ''' Sets the title and icon, then loads and displays the data. Any exception is passed to
    ''' HandleException with the form title.
    ''' </summary>
    Private Sub frmAgeCategories_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(CType(Icons.WicIcon, Integer))

            Me.Initialize()
            Me.DisplayData()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Button events"

    ''' <summary>
    ''' Opens the update dialog in Add mode. On OK, it appends the new category to the collection
    ''' and a matching row to the end of the table, so both lists stay aligned without a full
    ''' rebuild.
    ''' </summary>
    Private Sub btnAddAgeCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAgeCategory.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmAddAgeCategory As New frmUpdateAgeCategory
            frmAddAgeCategory.FormMode = FormModeTypeEnum.Add
            If frmAddAgeCategory.ShowDialog() = DialogResult.OK Then
                mAgeCategories.Add(frmAddAgeCategory.SelectedAgeCategory)
                Dim row As DataRow = mDataTable.NewRow

                row.Item(0) = GetWicStatusDescription(frmAddAgeCategory.SelectedAgeCategory.WicStatusCode)
                row.Item(1) = frmAddAgeCategory.SelectedAgeCategory.AgeCategoryId
                row.Item(2) = frmAddAgeCategory.SelectedAgeCategory.Description
                If frmAddAgeCategory.SelectedAgeCategory.AgeMethodCode <> AgeMethodCodeMonths Then
                    row.Item(3) = frmAddAgeCategory.SelectedAgeCategory.MinAge & " " & Years
                    row.Item(4) = frmAddAgeCategory.SelectedAgeCategory.MaxAge & " " & Years
                Else
                    row.Item(3) = frmAddAgeCategory.SelectedAgeCategory.MinAge & " " & Months
                    row.Item(4) = frmAddAgeCategory.SelectedAgeCategory.MaxAge & " " & Months
                End If
                mDataTable.Rows.Add(row)

                dgAgeCategories.DataSource = Nothing
                ' A fresh BindingContext is assigned before rebinding so the grid picks up the
                ' table with its new row.
                dgAgeCategories.BindingContext = New BindingContext
                dgAgeCategories.DataSource = mDataTable
            End If
            frmAddAgeCategory.Dispose()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Edits the category at the grid's current row. The VisibleRowCount check keeps CurrentCell
    ''' from being read when the grid is empty.
    ''' </summary>
    Private Sub btnEditAgeCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditAgeCategory.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim frmEditAgeCategory As frmUpdateAgeCategory = Nothing
            Try
                If dgAgeCategories.VisibleRowCount > 0 Then
                    Dim selectedRow As Integer = dgAgeCategories.CurrentCell.RowNumber
                    ' The grid row number is used directly as the collection index, which holds
                    ' only because rows mirror collection order.
                    Dim workingItem As AgeCategory = mAgeCategories.Item(CInt(selectedRow))
                    frmEditAgeCategory = New frmUpdateAgeCategory
                    frmEditAgeCategory.FormMode = FormModeTypeEnum.Update
                    frmEditAgeCategory.SelectedAgeCategory = workingItem
                    If frmEditAgeCategory.ShowDialog() = DialogResult.OK Then

                        ' On OK, the collection item is replaced and the same table row is
                        ' rewritten cell by cell, using the same months or years rule as
                        ' DisplayData.
                        mAgeCategories.Item(selectedRow) = frmEditAgeCategory.SelectedAgeCategory
                        mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(0) = GetWicStatusDescription(frmEditAgeCategory.SelectedAgeCategory.WicStatusCode)
                        mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(1) = frmEditAgeCategory.SelectedAgeCategory.AgeCategoryId
                        mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(2) = frmEditAgeCategory.SelectedAgeCategory.Description
                        If frmEditAgeCategory.SelectedAgeCategory.AgeMethodCode <> AgeMethodCodeMonths Then
                            mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(3) = frmEditAgeCategory.SelectedAgeCategory.MinAge & " " & Years
                            mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(4) = frmEditAgeCategory.SelectedAgeCategory.MaxAge & " " & Years
                        Else
                            mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(3) = frmEditAgeCategory.SelectedAgeCategory.MinAge & " " & Months
                            mDataTable.Rows(dgAgeCategories.CurrentCell.RowNumber).Item(4) = frmEditAgeCategory.SelectedAgeCategory.MaxAge & " " & Months
                        End If

                        ' Rebinding makes the grid show the changed cells.
                        dgAgeCategories.DataSource = Nothing
                        dgAgeCategories.DataSource = mDataTable

                    End If
                End If
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                ' The dialog stays Nothing when there are no rows, so it is disposed only if it
                ' was created, whether the user pressed OK, cancelled or an error occurred.
                If Not frmEditAgeCategory Is Nothing Then
                    frmEditAgeCategory.Dispose()
                End If
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected category on the server after the user confirms, then removes it locally
    ''' and rebuilds the grid.
    ''' </summary>
    Private Sub btnDeleteAgeCategory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteAgeCategory.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim participantAgeCatgeory As AgeCategory
            Dim ageCategoryToDeleteData As String
            Dim xlator As DRALENIA.BPDS.DataAccess.Translator
            Try
                If dgAgeCategories.VisibleRowCount > 0 Then
                    ' YesNo and DefaultButton2 are added together so the dialog shows Yes and No
                    ' with No as the default button.
                    If MsgBox(mResourceManager.GetString(CType(MsgKey.ConfirmDelete, Integer)), CType(CType(MsgBoxStyle.YesNo, MsgBoxStyle) + CType(MsgBoxStyle.DefaultButton2, MsgBoxStyle), MsgBoxStyle), Me.Text) = MsgBoxResult.Yes Then
                        participantAgeCatgeory = mAgeCategories.Item(dgAgeCategories.CurrentCell.RowNumber)
                        ageCategoryToDeleteData = String.Empty
                        xlator = New DRALENIA.BPDS.DataAccess.Translator
                        ' The selected category is serialized to XML, because that is the form the
                        ' delete service call takes.
                        xlator.toXML(participantAgeCatgeory, ageCategoryToDeleteData)

                        WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteAgeCategory(ageCategoryToDeleteData)
                        xlator = Nothing

                        ' Local removal happens only after the service call returns. If the call
                        ' throws, the catch block runs and the category stays listed.
                        mAgeCategories.RemoveAt(dgAgeCategories.CurrentCell.RowNumber)
                        ' A full rebuild is used instead of removing a single table row, so that
                        ' row numbers and collection indexes stay aligned.
                        Me.DisplayData()
                    End If
                End If
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            End Try
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
