' Maintains the list of violation classifications in a grid. The list comes from the vendor
' service as XML, is read into a typed dataset, and its first table is bound to a two-column grid.
' A separate dialog opens in add, edit or display mode to make changes. Add, edit and delete
' depend on staff permissions, and edit and delete are also open to holders of ADD permission for
' rows whose classification was not present at load, judged against an ID snapshot taken in
' Initialize. Each successful change refetches the whole list through setGridDataSource rather
' than patching the grid, and a separate button stores an alert color in a local ini file.
Option Explicit On

Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Vendor
Imports WIC.Shared.Security
Imports WIC.Security
Imports DRALENIA.BPDS.Rule
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' Form that lists classifications; callers set FormTitle before showing it, since the caption is
''' applied during Load.
''' </summary>
Public Class frmViolationclassificationItems
    Inherits DRALENIA.BPDS.Windows.Forms.Form

  ''' <summary>
  ''' Write-only; the value is kept in mFormTitle and only applied as the window caption when
  ''' Initialize runs on Load, so it must be set before the form is shown.
  ''' </summary>
  Public WriteOnly Property FormTitle() As String
    Set(ByVal Value As String)
      mFormTitle = Value
    End Set
  End Property

  Private Class ColNames
    ''' <summary>
    ''' Serves both as the dataset column the grid binds to (DataPropertyName) and as the grid
    ''' column Name, so Cells(ColNames.Violationclassification) reads a row's classification ID.
    ''' </summary>
    Public Const Violationclassification As String = "Violationclassification"
    ''' <summary>
    ''' Display text for the header only; it must not be used to look up cells.
    ''' </summary>
    Public Const ViolationclassificationHeading As String = "Violation Classification"
    Public Const Description As String = "Description"
  End Class


  ''' <summary>
  ''' Order matters: the grid columns must exist before the data source is bound, and the ID
  ''' snapshot at the end reads mdsViolationclassification, which setGridDataSource has just filled.
  ''' </summary>
  Private Sub Initialize()
    Me.Text = mFormTitle
    Me.Icon = mResourceManager.GetIcon(4127D)

        SetupGrid()

        setGridDataSource()

        EnableDisableEditButton()


        'get the maximum row index of the database
        mLastRowFromDatabase = Me.dgvViolationClassificationItems.RowCount - 1
        ' Snapshot of the classification IDs present at load, used by IsRowFromDatabase. It is not
        ' refreshed after adds, so rows added in this session count as new. mLastRowFromDatabase
        ' above is -1 when the grid is empty.
        mRowsFromDatabase = SetupViolationclassificationIds()
    End Sub

    Private Sub frmViolationclassifications_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The help file path is the application base directory joined with the path returned
            ' for the reference tool in standard mode; F1 then navigates by topic ID using the
            ' keyword set below.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.RefTool, HelpIntegration.MainExecutableModeEnum.Standard)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "400500")

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Initialize()

            ' With an empty list there is nothing to select, so focus is moved to the Add button
            ' for the user's first entry.
            If (dgvViolationClassificationItems.RowCount = 0) Then
                System.Windows.Forms.SendKeys.Send("{TAB}")
                btnAdd.Focus()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub dgvViolationClassificationItems_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        Try
            ' Rethrows the grid's data error only to catch it straight away, so its message text
            ' is shown in a plain message box.
            Throw e.Exception
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


  Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

    Me.Cursor = Cursors.WaitCursor
    Try
      ' Adding requires ADD permission for violation classification maintenance; without it the
      ' user gets a message and nothing else runs.
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ADD, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE) Then

        Dim dlgViolationclassificationForm As New frmViolationClassification

        Dim result As DialogResult

        dlgViolationclassificationForm.FormMode = FormModeTypeEnum.Add

        'Need to set the properties for Add prior to opening the dialog so that
        'the form can be initialized. This is done so that we can delay resource
        'intensive data calls until the last possible call.
        ' VI 4409
        If dlgViolationclassificationForm.CheckPreconditionsOK Then

            ' The dialog receives the IDs currently in the dataset and the dataset itself; both
            ' are set only after CheckPreconditionsOK passes.
            dlgViolationclassificationForm.ViolationclassificationIDs = SetupViolationclassificationIds()

            dlgViolationclassificationForm.DataSet = Me.mdsViolationclassification

            result = dlgViolationclassificationForm.ShowDialog()

            If result = DialogResult.OK Then
                ' On OK the dialog's dataset is taken back, then setGridDataSource refetches the
                ' full list from the service and rebinds the grid.
                Me.mdsViolationclassification = dlgViolationclassificationForm.DataSet
                'refresh the data grid
                setGridDataSource()
            End If

            ' Edit is only switched on here, never off.
            If Me.dgvViolationClassificationItems.RowCount > 0 Then
                Me.btnEdit.Enabled = True
            End If
        End If

        ' Disposed whether or not the preconditions passed, since a dialog shown with ShowDialog
        ' is not disposed when it closes.
        dlgViolationclassificationForm.Dispose()

      Else

        MsgBox("You do not have sufficient permission to add Violation Classification entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        Exit Sub
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        Try
            ' Edit is allowed with UPDATE permission, or with ADD permission when the selected
            ' row's classification was not in the grid at load time. AndAlso keeps
            ' SelectedRows(0) from being read when nothing is selected.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE) Or _
            (Me.dgvViolationClassificationItems.SelectedRows.Count > 0 AndAlso Not IsRowFromDatabase(Me.dgvViolationClassificationItems.SelectedRows(0)) And ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ADD, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE)) Then

                ' Both selection checks below run after the permission test, so a user without
                ' UPDATE permission and with no selection gets the permission message rather than
                ' the selection message.
                Dim dlgViolationclassification As frmViolationClassification

                If Me.dgvViolationClassificationItems.SelectedRows.Count = 0 Then
                    MsgBox("Please select a Violationclassification.")
                    Exit Sub
                ElseIf Me.dgvViolationClassificationItems.SelectedRows.Count > 1 Then
                    MsgBox("Please select only one Violationclassification")
                    Exit Sub
                End If

                Dim selectedRow As DataGridViewRow
                ' Although written as a loop, the checks above leave exactly one selected row
                ' here.
                For Each selectedRow In Me.dgvViolationClassificationItems.SelectedRows
                    dlgViolationclassification = New frmViolationClassification

                    dlgViolationclassification.FormMode = FormModeTypeEnum.Edit

                    'Need to set the ID prior to opening the dialog so that
                    'the form can be initialized. This is done so that we can delay resource
                    'intensive data calls until the last possible call.
                    'VI 4409
                    If dlgViolationclassification.CheckPreconditionsOK Then

                        ' Only the classification ID is passed to the dialog, and the grid is
                        ' rebuilt from the service only when the dialog returns OK.
                        dlgViolationclassification.ViolationClassification = CType(selectedRow.Cells(ColNames.Violationclassification).Value, String)

                        Dim result As DialogResult

                        result = dlgViolationclassification.ShowDialog()

                        If result = Windows.Forms.DialogResult.OK Then
                            'refresh the data grid
                            setGridDataSource()
                        End If
                    End If

                        dlgViolationclassification.Dispose()
                Next
            Else
                MsgBox("You do not have sufficient permission to edit Violation Classification entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

  Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
    Dim ServiceResponse As String = String.Empty

    Try
      ' Same rule as Edit: UPDATE permission, or ADD permission for a classification not present
      ' at load.
      If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.UPDATE, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE) Or _
      (Me.dgvViolationClassificationItems.SelectedRows.Count > 0 AndAlso Not IsRowFromDatabase(Me.dgvViolationClassificationItems.SelectedRows(0)) And ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ADD, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE)) Then

        If Me.dgvViolationClassificationItems.SelectedRows.Count = 0 Then
          MsgBox("Please select a Violationclassification.")
          Exit Sub
        ElseIf Me.dgvViolationClassificationItems.SelectedRows.Count > 1 Then
          MsgBox("Please select only one Violationclassification")
          Exit Sub
        End If

        ' VI 4776 if the selected violation classification with records relevated, then raise the exception,
        Dim dsVtype As dsViolationTypes = New dsViolationTypes
        ' A classification referenced by any violation type must not be deleted. If the types
        ' cannot be fetched, GetViolationTypes has already shown the error and returns Nothing, so
        ' the delete is abandoned without another message.
        dsVtype = GetViolationTypes()
        If dsVtype Is Nothing Then
          Return
        End If
        Dim filter As String

        ' Cells(0) is the classification column because SetupGrid adds it first. Single quotes are
        ' doubled for the DataTable.Select expression, so a value A'B becomes the filter
        ' Classification = 'A''B'.
        filter = "Classification = '" & Replace(Convert.ToString(Me.dgvViolationClassificationItems.SelectedRows(0).Cells(0).Value), "'", "''") & "'"

        If dsVtype.Tables(0).Select(filter).Length <> 0 Then
          MsgBox("The Violation Classification is in use and cannot be deleted.", MsgBoxStyle.Information, Me.Text)
          Return
        End If

        Dim selectedRow As DataGridViewRow
        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox("Are you sure you want to delete the selected Violation Classification?",
           MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then

          For Each selectedRow In Me.dgvViolationClassificationItems.SelectedRows
            ' The service returns a response string rather than throwing; CheckForException turns
            ' an error response into an exception, and the Catch below appends the last response
            ' to the caption.
            ServiceResponse = ServiceInstance.VendorServices.DeleteViolationClassification(CType(selectedRow.Cells(ColNames.Violationclassification).Value, String))
            Dim deleteTranslator As New DataSetTranslator()
            deleteTranslator.CheckForException(ServiceResponse)
          Next
          'refresh the data grid
          setGridDataSource()
          ' After a delete the list may be empty, so Edit is re-evaluated from the visible rows.
          EnableDisableEditButton()
        End If
      Else
        MsgBox("You do not have sufficient permission to delete Violation Classification entries. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        Exit Sub
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text & ServiceResponse)
    End Try
  End Sub

    ''' <summary>
    ''' Details needs no permission check here; the grid is refreshed on OK the same way as after an
    ''' edit.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Try
            Dim dlgViolationclassification As frmViolationClassification

            If Me.dgvViolationClassificationItems.SelectedRows.Count = 0 Then
                MsgBox("Please select a Violationclassification.")
                Exit Sub
            ElseIf Me.dgvViolationClassificationItems.SelectedRows.Count > 1 Then
                MsgBox("Please select only one Violationclassification")
                Exit Sub
            End If

            Dim selectedRow As DataGridViewRow
            For Each selectedRow In Me.dgvViolationClassificationItems.SelectedRows
                dlgViolationclassification = New frmViolationClassification

                dlgViolationclassification.FormMode = FormModeTypeEnum.Display

                'Need to set the ID prior to opening the dialog so that
                'the form can be initialized. This is done so that we can delay resource
                'intensive data calls until the last possible call.
                ' VI 4409
                If dlgViolationclassification.CheckPreconditionsOK Then

                    dlgViolationclassification.ViolationClassification = CType(selectedRow.Cells(ColNames.Violationclassification).Value, String)

                    Dim result As DialogResult

                    result = dlgViolationclassification.ShowDialog()

                    If result = Windows.Forms.DialogResult.OK Then
                        'refresh the data grid
                        setGridDataSource()
                    End If
                End If

                    dlgViolationclassification.Dispose()
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSetColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetColor.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            Dim selectedColor As Color = New Color
            Dim currentColor As Color = New Color
            Dim currentColorRecord As String() = Nothing

            ' Relative path, resolved against the process's current working directory rather than
            ' the executable folder.
            Dim filePath As String = ".\SetViolationAlertColor.ini"

            If System.IO.File.Exists(filePath) Then

                ' Only the first line is read. It holds either an ARGB integer alone or the ARGB
                ' integer, a tab and the color name; the name wins when present. If the file is
                ' missing, the dialog starts from an empty Color.
                currentColorRecord = System.IO.File.ReadAllLines(filePath)

                Dim aString = Split(currentColorRecord(0), vbTab)

                If aString.Length > 1 Then
                    currentColor = Color.FromName(aString(1))
                ElseIf aString.Length > 0 AndAlso IsNumeric(aString(0)) Then
                    ' A bare numeric line is an ARGB integer, as written by the save branch below
                    ' for colors without a name.
                    currentColor = Color.FromArgb(CInt(aString(0)))
                Else
                    currentColor = Color.White
                End If

            End If

            Dim dlg As ColorDialog = New ColorDialog()
            dlg.Color = currentColor
            dlg.SolidColorOnly = True
            dlg.AllowFullOpen = False
            dlg.AnyColor = False

            If dlg.ShowDialog() = DialogResult.Cancel _
               OrElse dlg.Color = selectedColor Then
                dlg.Dispose()
                Exit Sub
            Else
                currentColor = dlg.Color
                Dim outStrings(1) As String
                If currentColor.IsNamedColor Then
                    ' Example: choosing Red writes -65536, a tab and Red; a color without a name
                    ' writes only its ARGB integer, which the reading branch above parses with
                    ' FromArgb.
                    outStrings(0) = currentColor.ToArgb.ToString + vbTab + currentColor.Name

                Else
                    outStrings(0) = currentColor.ToArgb.ToString

                End If
                System.IO.File.WriteAllLines(filePath, outStrings)
                dlg.Dispose()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub SetupGrid()
        With Me.dgvViolationClassificationItems

            ' Columns are defined by hand, so only the classification and description columns
            ' appear, whatever else the dataset table holds.
            .AutoGenerateColumns = False

            .RowHeadersVisible = False
            .ColumnHeadersVisible = True
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ' FullRowSelect makes SelectedRows reflect the clicked rows, which Edit, Delete and
            ' Details rely on.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            Dim colviolationclassification As New DataGridViewTextBoxColumn()
            colviolationclassification.DataPropertyName = ColNames.Violationclassification
            colviolationclassification.HeaderText = ColNames.ViolationclassificationHeading
            colviolationclassification.Name = ColNames.Violationclassification
            colviolationclassification.Width = 30

            .Columns.Add(colviolationclassification)

            Dim colDescription As New DataGridViewTextBoxColumn()

            colDescription.DataPropertyName = ColNames.Description
            colDescription.HeaderText = ColNames.Description
            colDescription.Name = ColNames.Description

            colDescription.Width = 100

            .Columns.Add(colDescription)

        End With
    End Sub

  ''' <summary>
  ''' Enables Edit when at least one grid row is visible and disables it otherwise, stopping at the
  ''' first visible row found.
  ''' </summary>
  Private Sub EnableDisableEditButton()
    Dim rowIndex As Integer
    Dim visibleRowExists As Boolean
    visibleRowExists = False

    For rowIndex = 0 To Me.dgvViolationClassificationItems.Rows.Count - 1
      If Me.dgvViolationClassificationItems.Rows(rowIndex).Visible Then
        Me.btnEdit.Enabled = True
        visibleRowExists = True
        Exit For
      End If
    Next rowIndex

    If visibleRowExists = False Then
      Me.btnEdit.Enabled = False
    End If
  End Sub

  Private Function GetViolationclassification() As dsViolationClassification
    ' Unlike GetViolationTypes, errors are not caught here: CheckForException throws on an error
    ' response before the XML is parsed, and the exception reaches the caller's handler.
    Dim response As String = ServiceInstance.VendorServices.GetViolationClassificationItems()

    Dim translator As DataSetTranslator
    translator = New DataSetTranslator()
    translator.CheckForException(response)


    Dim reader As StringReader
    reader = New StringReader(response)
    Dim ds As dsViolationClassification
    ds = New dsViolationClassification
    ds.ReadXml(reader)

    Return ds
  End Function

  ''' <summary>
  ''' On failure the error is shown here and Nothing is returned instead of an exception.
  ''' </summary>
  Private Function GetViolationTypes() As dsViolationTypes

    Dim ds As dsViolationTypes = New dsViolationTypes
    Try

      Dim serviceResponse As String = ServiceInstance.VendorServices.GetViolationTypes()
      Dim translator As DataSetTranslator = New DataSetTranslator

      translator.CheckForException(serviceResponse)

      Dim reader As StringReader = New StringReader(serviceResponse)

      ds.ReadXml(reader)

    Catch ex As Exception
      HandleException(ex, Me.Text)
      Return Nothing
    End Try

    Return ds

  End Function


    Private Sub setGridDataSource()
        ' The whole list is refetched from the service; setting DataSource to Nothing first drops
        ' the old binding before the fresh table is bound.
        mdsViolationclassification = GetViolationclassification()
        ' refresh the data sorce
        Me.dgvViolationClassificationItems.DataSource = Nothing
        Me.dgvViolationClassificationItems.DataSource = Me.mdsViolationclassification.Tables(0)
        Me.dgvViolationClassificationItems.Refresh()
    End Sub


    ''' <summary>
    ''' Create a list of the violationclassification ids currently being displayed.
    ''' </summary>
    ''' <returns>Returns a collection of violationclassification ids.</returns>
    ''' <remarks></remarks>
    Private Function SetupViolationclassificationIds() As Collection

        ' A VB Collection of ID strings in dataset order; it serves both as the Add dialog's ID
        ' list and as the load-time snapshot.
        Dim collViolationclassificationsIds As New Microsoft.VisualBasic.Collection
        Dim dr As dsViolationClassification.dtViolationClassificationRow
        For Each dr In Me.mdsViolationclassification.dtViolationClassification.Rows
            collViolationclassificationsIds.Add(dr.violationClassification.ToString)
        Next dr

        Return collViolationclassificationsIds
    End Function


    Private mFormTitle As String
    Private mResourceManager As ResourceManager
    Public mViolationclassification As ViolationClassification
    Private RowsAdded As Boolean = False
    Private MaxID As Integer = 100
    Private mdsViolationclassification As dsViolationClassification
    Private mLastRowFromDatabase As Integer = 0
    ''' <summary>
    ''' Starts empty, so IsRowFromDatabase returns False for every row until Initialize fills it.
    ''' </summary>
    Private mRowsFromDatabase As Collection = New Collection

    ''' <summary>
    ''' Compares the classification cell's string form against each ID in the load-time snapshot; a
    ''' Nothing or DBNull cell converts to an empty string.
    ''' </summary>
    Private Function IsRowFromDatabase(ByVal row As DataGridViewRow) As Boolean
        Dim id As Object
        Dim rowId As String = Convert.ToString(row.Cells(ColNames.Violationclassification).Value)
        For Each id In mRowsFromDatabase
            If CStr(id) = rowId Then
                Return True
            End If
        Next
        Return False
    End Function

    Public Sub New()
        MyBase.New()
        mResourceManager = New ResourceManager
        'This call is required by the Win Form Designer.
        InitializeComponent()

        ' VI 4409 
        If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.VIEW, FeatureTypeEnum.VIOLATION_CLASSIFICATION_MAINTENANCE) Then

            Dim rm As New ResourceManager
            Dim message As String

            message = String.Format(rm.GetString(5112D), "view", "Violation Classification Details")

            RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, message, "", "")

            Exit Sub
        End If

    End Sub

End Class
