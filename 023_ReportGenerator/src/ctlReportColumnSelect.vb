' Lets the user build a report's column list. The user picks a table from a combo box, its fields
' are fetched as XML from the system services and listed, and each chosen field is added with a
' heading and width to both a list view and the shared ReportUtils.SelectedColumnInfo collection.
' The ReportUtils object must be assigned through the property before the control loads, because
' Load calls Initialize, which reads it at once. Changing the table reloads the field list,
' changing the field refills the heading and width boxes, and editing the heading recomputes the
' width. The list view headers and SelectedColumnInfo are appended and removed together, so an
' index means the same column in both.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports DRALENIA.BPDS.BusinessObject
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents

Public Class ctlReportColumnSelect
    Inherits System.Windows.Forms.UserControl

#Region " Member Variables "

    ''' <summary>
    ''' Fields of the table currently chosen in cboTableName, bound to lstFieldName, so
    ''' lstFieldName.SelectedIndex indexes straight into it; replaced each time the table changes.
    ''' </summary>
    Private mColumnInfoItems As ColumnInfoItems
    Private mSelectedIndex As String
    Private mResourceManager As ResourceManager = New ResourceManager
    ''' <summary>
    ''' Validation failures collected by the add button; cleared at the start of each click and
    ''' thrown together as one FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Shared report state: it supplies the table list and already selected columns, and receives
    ''' the selected table, the chosen columns and, through the property getter, the headings.
    ''' </summary>
    Private mReportUtils As ReportUtils

    ''' <summary>
    ''' Default report heading written into txtHeading when the control loads.
    ''' </summary>
    Private Const Heading As String = "State WIC Program"

#End Region

#Region " Public Properties "
    'Output Parameter
    Public Property ReportUtils() As ReportUtils
        Get
            ' The getter copies the three heading text boxes into the report object on every read,
            ' so callers get what is on screen rather than what was assigned.
            mReportUtils.Heading = txtHeading.Text
            mReportUtils.SubHeading1 = txtSubHeading1.Text
            mReportUtils.SubHeading2 = txtSubHeading2.Text
            Return mReportUtils

        End Get
        Set(ByVal Value As ReportUtils)
            mReportUtils = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Fills the table combo from mReportUtils.Tables only when no table is shown yet or no join
    ''' table is set; otherwise the combo keeps its current binding. Setting SelectedIndex at the
    ''' end raises cboTableName_SelectedIndexChanged, which loads that table's fields.
    ''' </summary>
    Private Sub LoadTables()
        ' Defaults to 0, so the first table is chosen when TableToJoin is not set or is not found
        ' in Tables.
        Dim index As Integer
        'if no table is selected, methods loads the table in 'To' control, otherwise loads the table based on that
        If cboTableName.Text.Trim() = "" Or mReportUtils.TableToJoin Is Nothing Then
            lvSelectedColumns.Columns.Clear()
            lvSelectedColumns.Refresh()

            If Not mReportUtils.TableToJoin Is Nothing Then
                'get the index of the 'To' table to be selected as global variable
                For i As Integer = 0 To mReportUtils.Tables.Count - 1
                    ' The loop does not stop at a match, so with duplicate names the last matching
                    ' index wins.
                    If mReportUtils.Tables(i) = mReportUtils.TableToJoin Then
                        index = i
                    End If
                Next
            End If

            'creates an empty collection to be bound to the report object
            cboTableName.BindingContext = New BindingContext
            ' A fresh BindingContext gives the combo its own position in the list, so selecting
            ' here does not move other controls bound to the same Tables object.
            cboTableName.DataSource = mReportUtils.Tables

            'set the first table selected in 'To' table list as the current selection
            cboTableName.SelectedIndex = index
        End If
    End Sub

    ''' <summary>
    ''' Brings the screen in line with mReportUtils. It loads the tables, enables the clear buttons
    ''' only when columns are already selected, and rebuilds the list view headers from
    ''' SelectedColumnInfo in the same order, keeping both lists parallel for
    ''' btnClearLastColumn_Click.
    ''' </summary>
    Public Sub Initialize()
        'If the user exits from the column select screen without pressing 'AND and Exit' button then populate all the 
        'fields from the report utils
        'populate the table list box with the available tables from report utils
        LoadTables()

        If mReportUtils.SelectedColumnInfo Is Nothing OrElse mReportUtils.SelectedColumnInfo.Count = 0 Then
            btnClearAllColumn.Enabled = False
            btnClearLastColumn.Enabled = False
            lvSelectedColumns.Clear()
        Else
            btnClearAllColumn.Enabled = True
            btnClearLastColumn.Enabled = True
            SetProposedHeadingToolTip()
        End If

        'populate the name of the columns available inside the list box
        lvSelectedColumns.Columns.Clear()
        If Not mReportUtils.SelectedColumnInfo Is Nothing Then
            If mReportUtils.SelectedColumnInfo.Count > 0 Then
                For Each oColumnInfo As ColumnInfo In mReportUtils.SelectedColumnInfo
                    ' Header width is the heading's character count plus 100 pixels; for example,
                    ' a 10-character heading gives a 110-pixel column.
                    lvSelectedColumns.Columns.Add(oColumnInfo.ColumnHeading, Len(oColumnInfo.ColumnHeading) + 100, HorizontalAlignment.Left)
                Next
            End If
        End If
        ' A heading already in the box wins. When called from Load the box holds the default
        ' Heading, so the report's own heading is not copied in on that path. The subheadings are
        ' always overwritten.
        If txtHeading.Text.Trim.Length = 0 And mReportUtils.Heading.Trim.Length > 0 Then
            txtHeading.Text = mReportUtils.Heading
        End If
        txtSubHeading1.Text = mReportUtils.SubHeading1
        txtSubHeading2.Text = mReportUtils.SubHeading2
    End Sub

    ''' <summary>
    ''' Shows the total heading length of the selected columns as a tooltip on the list view; for
    ''' example, headings of 4 and 13 characters give "17 character(s) in 2 column(s)". With no
    ''' selected columns the builder stays empty and the tooltip is set to an empty string.
    ''' </summary>
    Private Sub SetProposedHeadingToolTip()
        Dim oColumnInfo As ColumnInfo
        Dim intCharLength As Integer = 0
        Dim sbMessage As New System.Text.StringBuilder

        If Not mReportUtils.SelectedColumnInfo Is Nothing Then
            If mReportUtils.SelectedColumnInfo.Count > 0 Then
                For Each oColumnInfo In mReportUtils.SelectedColumnInfo
                    intCharLength = intCharLength + oColumnInfo.ColumnHeading.Length
                Next
                sbMessage.Append(intCharLength)
                sbMessage.Append(" character(s) in ")
                If Not mReportUtils.SelectedColumnInfo Is Nothing Then
                    sbMessage.Append(mReportUtils.SelectedColumnInfo.Count)
                Else
                    'No column information has been selected yet
                    sbMessage.Append("0")
                End If
                sbMessage.Append(" column(s)")
            End If
        End If

        ttMessage.SetToolTip(lvSelectedColumns, sbMessage.ToString)
        sbMessage = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' Sets the default heading, the list view style and images from the resource manager, then
    ''' calls Initialize, so mReportUtils must already be set by this point.
    ''' </summary>
    Private Sub ctlReportColumnSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtHeading.Text = Heading
            lblFieldSizeVal.ForeColor = System.Drawing.SystemColors.Highlight

            lvSelectedColumns.View = View.Details
            lvSelectedColumns.FullRowSelect = True
            lvSelectedColumns.GridLines = False
            lvSelectedColumns.Sorting = SortOrder.Ascending

            picOne.Image = mResourceManager.GetImage(42)
            picTwo.Image = mResourceManager.GetImage(43)
            picThree.Image = mResourceManager.GetImage(44)
            btnAddColumnToReport.Image = mResourceManager.GetImage(45)

            Initialize()
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

#Region " Control Event Handlers "

    ''' <summary>
    ''' loads the columns based on the selected tables
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Column Information objects are retrieved and held in a private variable for later use.
    ''' </remarks>
    Private Sub cboTableName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTableName.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If cboTableName.SelectedIndex <> -1 Then
                ' The field definition comes back as XML for the report type and table name and is
                ' translated into a new ColumnInfoItems, replacing the previous table's list.
                Dim strDefinition As String = ServiceInstance.SystemServices().GetTableFields(mReportUtils.ReportType, cboTableName.Text)
                Dim lobjTranslator As New Translator
                'read the column information from database and populate the column info object
                mColumnInfoItems = New ColumnInfoItems
                lobjTranslator.fromXML(strDefinition, mColumnInfoItems)

                ' lstFieldName is bound to this same collection, which is why its SelectedIndex is
                ' used as an index into mColumnInfoItems in the other handlers.
                lstFieldName.DataSource = mColumnInfoItems
                lstFieldName.DisplayMember = "ColumnName"

                mReportUtils.TableSelected = cboTableName.Text

                '//populate the table information inside the column info items collection. otherwise while joing between two tables, we
                '//lose the original table information.
                For Each oColumn As ColumnInfo In mColumnInfoItems
                    oColumn.TableName = cboTableName.Text()
                Next

            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the details for the chosen field: the field size label, a width, and a tooltip on the
    ''' heading and width boxes showing the data type followed by the length in parentheses.
    ''' </summary>
    Private Sub lstFieldName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFieldName.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try

            lblFieldSizeVal.Text = mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnLength

            ' This width uses the heading still in the box from the previous field. Assigning the
            ' new heading below raises txtColumnHeading_TextChanged, which recomputes the width
            ' from the new text whenever the text actually changes.
            If Len(txtColumnHeading.Text) > Val(lblFieldSizeVal.Text) Then
                txtColumnWidth.Text = Len(txtColumnHeading.Text)
            Else
                txtColumnWidth.Text = lblFieldSizeVal.Text
            End If

            txtColumnHeading.Text = lstFieldName.Text

            Dim sbMessage As New System.Text.StringBuilder

            sbMessage.Append(mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnDataType)
            sbMessage.Append("(")
            sbMessage.Append(mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnLength)
            sbMessage.Append(")")

            ttMessage.SetToolTip(txtColumnHeading, sbMessage.ToString)
            ttMessage.SetToolTip(txtColumnWidth, sbMessage.ToString)

        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Validates the heading, the width and duplicates, then appends a copy of the chosen field to
    ''' SelectedColumnInfo and a matching header to the list view.
    ''' </summary>
    Private Sub btnAddColumnToReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddColumnToReport.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            CType(Me.ParentForm, Form).ClearHalo()
            mBrokenRules.Clear()

            ' Do the set of validations

            If txtColumnHeading.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10358), "", CStr(txtColumnHeading.Tag))
            End If

            ' Val turns non-numeric text into 0, so text such as "abc" also fails the
            ' positive-width check.
            If txtColumnWidth.Text.Trim.Length = 0 Or Val(txtColumnWidth.Text) <= 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10444), "", CStr(txtColumnWidth.Tag))
            End If

            Dim oFilters As Filters
            oFilters = New Filters
            ' Duplicates are detected by the qualified name Table.Column, which matches the
            ' ColumnName form stored further down in this method.
            oFilters.Add(New Filter("ColumnName", OperatorType.Equal, mColumnInfoItems.Item(lstFieldName.SelectedIndex).TableName & "." & mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnName), ComparerType.AndOp)

            If mReportUtils.SelectedColumnInfo Is Nothing Then
                mReportUtils.SelectedColumnInfo = New ColumnInfoItems
            End If
            If mReportUtils.SelectedColumnInfo.Contains(oFilters) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.FieldLevel, mResourceManager.GetString(10359), "", CStr(txtColumnHeading.Tag))
            End If

            ' All failed rules are thrown together; the catch below hands them to the parent form,
            ' so nothing is added.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            oFilters = Nothing

            'populate the column information object
            Dim intColumnWidth As Integer

            ' The stored width is the field size, or the heading length plus one when the heading
            ' is longer. For example, field size 8 with heading "Description" (11 characters)
            ' gives 12, and heading "Qty" gives 8. The list view header instead uses the width box
            ' plus 100 pixels.
            If Len(txtColumnHeading.Text) > Val(lblFieldSizeVal.Text) Then
                intColumnWidth = Len(txtColumnHeading.Text) + 1
            Else
                intColumnWidth = lblFieldSizeVal.Text
            End If

            Dim oColumnInfo As ColumnInfo
            ' Changes are made on the object returned by Copy rather than directly on the item in
            ' the cached field list.
            oColumnInfo = mColumnInfoItems.Item(lstFieldName.SelectedIndex).Copy
            oColumnInfo.ColumnHeading = txtColumnHeading.Text
            oColumnInfo.ColumnWidth = intColumnWidth
            oColumnInfo.TableName = cboTableName.Text
            oColumnInfo.ColumnName = oColumnInfo.TableName & "." & oColumnInfo.ColumnName

            'Added method to set the sorting to ascending
            lvSelectedColumns.Sorting = SortOrder.Ascending

            lvSelectedColumns.Columns.Add(oColumnInfo.ColumnHeading, CInt(Val(txtColumnWidth.Text)) + 100, HorizontalAlignment.Left)
            ' Appended in the same order as the header above, so indexes in the two lists stay
            ' aligned.
            mReportUtils.SelectedColumnInfo.Add(oColumnInfo)

            If mReportUtils.SelectedColumnInfo Is Nothing OrElse mReportUtils.SelectedColumnInfo.Count = 0 Then
                btnClearAllColumn.Enabled = False
                btnClearLastColumn.Enabled = False
            Else
                btnClearAllColumn.Enabled = True
                btnClearLastColumn.Enabled = True
                SetProposedHeadingToolTip()
            End If
            'set the first item in the field name
            lstFieldName.SetSelected(0, True)
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Empties both the list view headers and SelectedColumnInfo. After Clear the count is 0, so
    ''' the buttons end up disabled and the tooltip is blanked.
    ''' </summary>
    Private Sub btnClearAllColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAllColumn.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            lvSelectedColumns.Columns.Clear()
            mReportUtils.SelectedColumnInfo.Clear()
            If mColumnInfoItems Is Nothing OrElse mReportUtils.SelectedColumnInfo.Count = 0 Then
                btnClearAllColumn.Enabled = False
                btnClearLastColumn.Enabled = False
                SetProposedHeadingToolTip()
            Else
                btnClearAllColumn.Enabled = True
                btnClearLastColumn.Enabled = True
                SetProposedHeadingToolTip()
            End If

        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Removes the last column from both lists at the same index. This relies on the add button and
    ''' Initialize keeping the list view headers and SelectedColumnInfo in the same order.
    ''' </summary>
    Private Sub btnClearLastColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearLastColumn.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lvSelectedColumns.Columns.Count > 0 Then
                mReportUtils.SelectedColumnInfo.RemoveAt(lvSelectedColumns.Columns.Count - 1)
                lvSelectedColumns.Columns.RemoveAt(lvSelectedColumns.Columns.Count - 1)
            End If

            ' The buttons are disabled once nothing is left; the tooltip is refreshed only while
            ' columns remain.
            If mColumnInfoItems Is Nothing OrElse mReportUtils.SelectedColumnInfo.Count = 0 Then
                btnClearAllColumn.Enabled = False
                btnClearLastColumn.Enabled = False
            Else
                btnClearAllColumn.Enabled = True
                btnClearLastColumn.Enabled = True
                SetProposedHeadingToolTip()
            End If
        Catch ex As Exception
            CType(Me.ParentForm, Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Keeps the width box at least as large as the field. For example, a field length of 10 with a
    ''' 6-character heading gives 10, and with a 14-character heading gives 14. Unlike the add
    ''' button, no extra character is added here.
    ''' </summary>
    Private Sub txtColumnHeading_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtColumnHeading.TextChanged
        'if the leaningth is greater than that provided then adjust the column width
        If mColumnInfoItems Is Nothing OrElse lstFieldName.SelectedIndex < 0 Then
            ' Returns early when no field list is loaded or nothing is selected, which can happen
            ' before any table has been chosen.
            Exit Sub
        End If
        If Len(txtColumnHeading.Text) > mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnLength Then
            txtColumnWidth.Text = Len(txtColumnHeading.Text)
        Else
            txtColumnWidth.Text = mColumnInfoItems.Item(lstFieldName.SelectedIndex).ColumnLength
        End If
    End Sub
#End Region


End Class
