' Lets a staff member view, or with update permission edit, how many follow-up days belong to each
' action date. The constructor picks UPDATE, VIEW or PRINT mode from the user's permissions. On
' Load, RetrieveActionDates merges the saved list from the vendor service with the cached
' dictionary list and sorts it, and AddColumnsToGrid then copies that list into a two-column
' DataTable bound to the grid. On OK, VerifyDataEdits pairs each table row with the list item at
' the same position and sends only the changed items to the service, putting the old values back
' if the save fails. Key handlers limit the Days cell to digits and turn Enter and Escape into OK
' and Cancel.
Imports Wic.Security
Imports Wic.Windows.Common

Public Class frmActionDates

    ' Class level variables

    Private mActionDates As Wic.Vendor.ActionDates = New Wic.Vendor.ActionDates
    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator
    ''' <summary>
    ''' The table is named "Data" so that it matches the table style's MappingName set in
    ''' AddColumnsToGrid.
    ''' </summary>
    Private mDataTable As New DataTable("Data")
    Private mResourceManager As Wic.Common.ResourceManager
    Private mMode As FormModeTypeEnum

    Private Const DescriptionMappingColumn As String = "Description"
    Private Const DescriptionHeaderText As String = "Description"
    Private Const DaysMappingColumn As String = "Days"
    Private Const DaysHeaderText As String = "Follow-up Action in Days"
    ''' <summary>
    ''' Limits the Days textbox to three characters, so typed digit values stay between 0 and 999.
    ''' </summary>
    Private Const TextBoxMaxLength As Integer = 3

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Properties"
    Private Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mMode = Value
        End Set
    End Property
    ''' <summary>
    ''' Creates the resource manager on first use and reuses that one instance on later calls.
    ''' </summary>
    Public ReadOnly Property ResourceManager() As Wic.Common.ResourceManager
        Get
            If Me.mResourceManager Is Nothing Then
                Me.mResourceManager = New Wic.Common.ResourceManager
            End If
            Return Me.mResourceManager
        End Get
    End Property
#End Region

#Region " Methods "

    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String)
        MyClass.New()
        Me.Icon = CType(FormIcon?.Clone, System.Drawing.Icon)
        Me.Text = FormTitle

        ' Permissions are checked from highest to lowest (UPDATE, then VIEW, then PRINT). VIEW and
        ' PRINT hide OK and relabel Cancel as Close, which also turns off the Enter shortcut
        ' because that shortcut checks btnOK.Visible.
        If (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.ActionDate)) Then
            Me.Mode = FormModeTypeEnum.UPDATE


        ElseIf (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.VIEW, FeatureTypeEnum.ActionDate)) Then

            Me.Mode = FormModeTypeEnum.VIEW
            btnOK.Visible = False
            btnCancel.Text = "Close"
        ElseIf (Wic.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.PRINT, FeatureTypeEnum.ActionDate)) Then
            Me.Mode = FormModeTypeEnum.PRINT
            btnOK.Visible = False
            btnCancel.Text = "Close"
        Else
            '-----------------------------------------------------------------------------------------------------------------
            ' User doesn't have permission to this window. Raise Business Exception and pass control back to Base Form
            '-----------------------------------------------------------------------------------------------------------------
            Dim errorMsg As String = String.Format(ResourceManager.GetString(ResultCodeEnum.LACK_PERMISSION_TO_WINDOW), Me.Text)
            Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, errorMsg, String.Empty, String.Empty)

        End If
    End Sub

    ''' <summary>
    ''' Scans mActionDates in a straight line for a matching id. ExternalID goes through CType to
    ''' Integer, so a non-numeric id throws, and calling this once per cached item makes the merge
    ''' quadratic.
    ''' </summary>
    Public Function IsExternalIdFound(ByVal ExternalID As String) As Boolean

        'Search for external ID
        For Each ActionDateItem As Wic.Vendor.ActionDate In mActionDates
            If ActionDateItem.EventFollowupId = CType(ExternalID, Integer) Then
                Return True
            End If
        Next

        Return False
    End Function

    Public Sub RetrieveActionDates()

        Dim xml As String
        Dim cachedList As Wic.LocalCache.DictionaryListItems

        Try
            ' Fetches the saved action dates as XML and deserializes them into mActionDates.
            xml = Wic.ServiceAgents.ServiceInstance.VendorServices.GetActionDates()
            mTranslator.fromXML(xml, mActionDates)

            ' Loads the locally cached dictionary entries for the ACTION_DATE category; these are
            ' the full set of action dates the grid should show.
            cachedList = Wic.LocalCache.Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.ACTION_DATE, True, False)

            'if the list of existing action dates in the DB is not empty
            If mActionDates.Count <> 0 Then

                'For every action date item in the db, get the description from the dictionary
                For Each ActionDateItem As Wic.Vendor.ActionDate In mActionDates
                    ' The description always comes from the dictionary, looked up by the item's id
                    ' converted to a string.
                    ActionDateItem.Description = Wic.LocalCache.Dictionary.GetListItemDescription(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.ACTION_DATE, CStr(ActionDateItem.EventFollowupId), False)
                Next

                'make sure every item in cachedlist is in the action date list
                'if there are any item in the cached list that is not in the action date list, then add it to the action date list
                If cachedList.Count <> 0 Then
                    For Each item As Wic.LocalCache.DictionaryListItem In cachedList
                        ' Example: saved ids 3 and 5 with cached ids 3, 5 and 7 add a new item 7
                        ' with Days 0, so every dictionary entry appears even if it was never
                        ' saved.
                        If (Not IsExternalIdFound(item.ExternalID)) Then
                            Dim newActionDate As New Wic.Vendor.ActionDate
                            newActionDate.EventFollowupId = CType(item.ExternalID, Integer)
                            newActionDate.Description = item.Description
                            newActionDate.Days = 0
                            mActionDates.Add(newActionDate)
                        End If
                    Next

                End If
            Else
                'db list is empty so add every item from the cache list
                For Each item As Wic.LocalCache.DictionaryListItem In cachedList
                    Dim newActionDate As New Wic.Vendor.ActionDate
                    newActionDate.EventFollowupId = CType(item.ExternalID, Integer)
                    newActionDate.Description = item.Description
                    newActionDate.Days = 0

                    mActionDates.Add(newActionDate)
                Next

            End If

            'sort the collection
            mActionDates.Sort(DescriptionMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.ASCENDING)

        Catch ex As Exception
            ' Passes the failure up to frmActionDates_Load, whose handler reports it.
            Throw (ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Accepts backspace (Keys.Back is 8) and character codes 48 to 57, the digits 0 to 9;
    ''' dgActionDates_KeyPress drops anything else.
    ''' </summary>
    Private Function IsNumericCharacter(ByVal keyAscii As Integer) As Boolean

        Try

            Select Case keyAscii
                Case Keys.Back
                    Return True
                Case 48 To 57   '0 to 9
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Walks the rows in order and pairs row i with mActionDates item i. A blank Days cell becomes
    ''' 0, and each item whose Days differ is updated in place and collected. Example: rows "5", ""
    ''' and "10" against stored 5, 3 and 10 turn the blank into 0 and return only the second item.
    ''' </summary>
    Public Function VerifyDataEdits() As Wic.Vendor.ActionDates
        Dim i As Integer = 0

        Dim returnCollection As Wic.Vendor.ActionDates = New Wic.Vendor.ActionDates
        For Each row As DataRow In Me.mDataTable.Rows
            ' The Days column is a string column, so a cleared cell holds an empty string that
            ' would fail the Integer conversion below.
            If row.Item(DaysMappingColumn).Equals(String.Empty) Then
                row.Item(DaysMappingColumn) = "0"
            End If

            If Me.mActionDates.Item(i).Days <> CType(row.Item(DaysMappingColumn), Integer) Then
                'items are different so set the mActionDates Item with the new value
                mActionDates.Item(i).Days = CType(row.Item(DaysMappingColumn), Integer)
                returnCollection.Add(mActionDates.Item(i))
            End If
            i = i + 1

        Next

        Return returnCollection

    End Function

    Private Sub AddColumnsToGrid()
        ' Example: a 500-pixel-wide grid gives a 270-pixel Description column (500 × 0.54) and a
        ' 200-pixel Days column (500 × 0.4).
        Const ColumnHeaderPercent As Double = 0.54
        Const CodeColumnPercent As Double = 0.4

        Dim descColumn As DataColumn = New DataColumn(DescriptionMappingColumn, Type.GetType("System.String"))
        ' Days is kept as text so that a cleared cell stays an empty string, which VerifyDataEdits
        ' then turns into "0".
        Dim daysColumn As DataColumn = New DataColumn(DaysMappingColumn, Type.GetType("System.String"))

        Dim itemCount As Integer = dgActionDates.Width

        Dim lblColumnWidth As Integer = CType((itemCount * ColumnHeaderPercent), Integer)

        Dim codeColumnWidth As Integer = CType((itemCount * CodeColumnPercent), Integer)

        Dim RowItem As DataRow

        Try

            'Get the column into the data table

            mDataTable.Columns.Add(descColumn)
            mDataTable.Columns.Add(daysColumn)

            ' Rows are added in list order, which sets up the position-for-position pairing with
            ' mActionDates.
            For Each item As Wic.Vendor.ActionDate In mActionDates
                RowItem = mDataTable.NewRow
                RowItem.Item(0) = item.Description
                RowItem.Item(1) = item.Days
                mDataTable.Rows.Add(RowItem)
            Next

            Dim tableStyle As DataGridTableStyle = New DataGridTableStyle
            ' Editing is allowed only in UPDATE mode, and blocking new rows keeps the row count
            ' equal to the item count.
            mDataTable.DefaultView.AllowEdit = (Me.Mode = FormModeTypeEnum.UPDATE)
            mDataTable.DefaultView.AllowNew = False
            tableStyle.AllowSorting = False
            tableStyle.RowHeadersVisible = False
            tableStyle.MappingName = "Data"
            tableStyle.ReadOnly = False
            tableStyle.AlternatingBackColor = Color.Gainsboro
            tableStyle.BackColor = Color.Gainsboro

            GuiUtils.AddColumnToTableStyle(tableStyle, DescriptionMappingColumn, DescriptionHeaderText, lblColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            'cannot use update mode, we add the column as non editable, in that case, then manually set the dg column to be editable
            If (Me.Mode = FormModeTypeEnum.UPDATE) Then
                ' The last argument is always False inside this branch, because Mode is UPDATE
                ' here.
                GuiUtils.AddEditableTextboxColumnToTableStyle(tableStyle, DaysMappingColumn, DaysHeaderText, codeColumnWidth, TextBoxMaxLength, (Me.Mode <> FormModeTypeEnum.UPDATE))
            Else
                GuiUtils.AddColumnToTableStyle(tableStyle, DaysMappingColumn, DaysHeaderText, codeColumnWidth, String.Empty, HorizontalAlignment.Left, False)
            End If

            dgActionDates.TableStyles.Add(tableStyle)
            dgActionDates.BindingContext = New BindingContext
            ' Sorting is switched on here, but frmActionDates_Load turns it off again right after
            ' this method returns.
            dgActionDates.AllowSorting = True
            dgActionDates.AllowNavigation = False
            dgActionDates.DataSource = mDataTable.DefaultView

            ' Description is never editable; Days is editable only in UPDATE mode, which matches
            ' the grid column chosen above.
            mDataTable.Columns.Item(DescriptionMappingColumn).ReadOnly = True
            mDataTable.Columns.Item(DaysMappingColumn).ReadOnly = (Me.Mode <> FormModeTypeEnum.UPDATE)

            ' Both column textboxes get the Enter/Escape handler, but only the Days textbox gets
            ' the digit filter.
            Dim daysDGtextBoxColumn As Wic.Windows.Common.DataGridTextColumn = CType(tableStyle.GridColumnStyles.Item(0), Wic.Windows.Common.DataGridTextColumn)

            Dim Days As DataGridTextBoxColumn = CType(tableStyle.GridColumnStyles.Item(1), DataGridTextBoxColumn)

            If Not daysDGtextBoxColumn Is Nothing Then
                AddHandler daysDGtextBoxColumn.TextBox.PreviewKeyDown, AddressOf dgActionDates_PreviewKeyDown
            End If
            If Not Days Is Nothing Then
                AddHandler Days.TextBox.PreviewKeyDown, AddressOf dgActionDates_PreviewKeyDown
                AddHandler Days.TextBox.KeyPress, AddressOf dgActionDates_KeyPress
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            descColumn = Nothing
            daysColumn = Nothing
            RowItem = Nothing
        End Try

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmActionDates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Shows the wait cursor while data loads; the Finally block always restores it.
        MyBase.Cursor = Cursors.WaitCursor

        'Set help keyword
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Wic.Common.HelpIntegration.GetHelpPath(Wic.Common.HelpIntegration.MainExecutableEnum.WinVendor, Wic.Common.HelpIntegration.MainExecutableModeEnum.Help)
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        ' The help topic keyword is the ActionDate feature value converted to a string.
        HelpProvider1.SetHelpKeyword(Me, CType(FeatureTypeEnum.ActionDate, String))

        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.iActionDate)

        Try
            ' RetrieveActionDates must fill mActionDates before AddColumnsToGrid builds rows from
            ' it. Sorting is then disabled so that grid rows stay aligned with list positions.
            RetrieveActionDates()
            AddColumnsToGrid()
            dgActionDates.AllowSorting = False
            dgActionDates.AllowNavigation = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            MyBase.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        MyBase.Cursor = Cursors.WaitCursor

        Dim updateCollection As Wic.Vendor.ActionDates
        Dim xml As String
        Dim oldDays As New List(Of Integer)

        Try

            ' Takes a positional snapshot of every Days value before VerifyDataEdits changes the
            ' items.
            For Each item As Wic.Vendor.ActionDate In mActionDates
                oldDays.Add(item.Days)
            Next

            ' This updates mActionDates in memory; the old values are put back if the save below fails.
            updateCollection = VerifyDataEdits()

            'only save data if there's anything to update
            If updateCollection.Count <> 0 Then
                xml = String.Empty
                mTranslator.toXML(updateCollection, xml)
                Wic.ServiceAgents.ServiceInstance.VendorServices.SaveActionDates(xml)
            End If

            ' Setting DialogResult closes the modal dialog, even when nothing changed and nothing
            ' was saved.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            ' Only the in-memory list is rolled back; the grid's DataTable keeps the values the
            ' user typed.
            For i As Integer = 0 To oldDays.Count - 1
                mActionDates.Item(i).Days = oldDays(i)
            Next
            HandleException(ex, Me.Text)
        Finally
            MyBase.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub dgActionDates_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim keyAscii As Integer
        ' Setting Handled to True drops the character before the cell textbox receives it.
        keyAscii = Asc(e.KeyChar)

        If IsNumericCharacter(keyAscii) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Passing bCommit as True sends an abort flag of False to DataGrid.EndEdit, which commits the
    ''' edit; False aborts it. Only column 1, Days, is ever editable, so other columns are skipped.
    ''' </summary>
    Private Sub EndEdit(ByVal bCommit As Boolean)

        Try
            ' I am checking the columnNumber as is for Days column which is in column 1 
            If Me.dgActionDates.CurrentCell.ColumnNumber = 1 Then
                ' get the grid column style corresponding to the current column
                ' of the currently selected cell
                Dim thisColumn As DataGridColumnStyle = Me.dgActionDates.TableStyles(0).GridColumnStyles(Me.dgActionDates.CurrentCell.ColumnNumber)

                ' End the edit of the column
                Me.dgActionDates.EndEdit(thisColumn, Me.dgActionDates.CurrentCell.RowNumber, Not bCommit)
            End If
        Catch ex As Exception
            ' Do nothing if we haven't cancelled any edits yet or of anything like that
        End Try

    End Sub

    Private Sub dgActionDates_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)

        ' Runs for keys pressed in the cell textboxes and reacts only when no modifier key is
        ' held. Enter commits the edit and clicks OK only when OK is visible, while Escape aborts
        ' the edit and clicks Cancel in any mode.
        If e.Alt = False AndAlso e.Shift = False AndAlso e.Control = False Then

            ' see if we want to save or cancel acording to what's been typed 
            If (e.KeyCode = Keys.Enter AndAlso Me.btnOK.Visible) Then
                ' Save the edits

                EndEdit(True)
                btnOK.PerformClick()

            ElseIf e.KeyCode = Keys.Escape Then
                ' cancel any edits
                EndEdit(False)
                ' Do not process the event any further
                btnCancel.PerformClick()
            End If

        End If

    End Sub

#End Region

End Class
