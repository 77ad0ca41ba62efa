' Windows form for running batch and EBT file administration through BatchProcessService: it shows
' and resets each file type's next sequence number, searches batch transaction logs, EBT logs and
' EBT file data by date, purges return file service log entries, recovers a daily file, and edits
' the connection settings. Load fills the combo boxes from two cached dictionary lists and sets
' default dates before any button handler runs. Every service call returns an XML string that
' first goes through DataSetTranslator.CheckForException; search results are then read into a
' DataSet and bound to a grid. Each search stores the chosen file or log name in a field, which
' the matching export handler later uses to title and name the Excel file it writes from that
' grid. Handlers report exceptions through HandleException with the form title.
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Utilities
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Participant.Benefit
Imports System.Text.RegularExpressions
Imports WIC.PrineTix

Public Class frmEBTManagementUtil

#Region "Declarations"
    ''' <summary>
    ''' Set True only at the end of a load in which Initialize completed without throwing.
    ''' </summary>
    Private formLoaded As Boolean
    ''' <summary>
    ''' Batch file description from the last batch log search, with slashes turned into dashes; the
    ''' batch export uses it for the sheet title and default file name, so they describe the grid's
    ''' data even if the combo has changed since.
    ''' </summary>
    Private currentBatchFile As String
    ''' <summary>
    ''' Text of the log type chosen at the last EBT log search; the log export uses it for the sheet
    ''' name and, with spaces removed, the default file name.
    ''' </summary>
    Private currentLogType As String
    ''' <summary>
    ''' Description of the EBT data file chosen at the last data search, used by the data export in
    ''' the same way.
    ''' </summary>
    Private currentFileName As String
    ''' <summary>
    ''' The label shows this prefix followed by the number; the reset handler strips exactly this
    ''' many characters to get the number back, so both rely on this one constant.
    ''' </summary>
    Private Const sequenceNumberLabelPrefix As String = "Next Sequence Number: "
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Runs once from Load. Any exception not handled by ShowSequenceNumber itself propagates to
    ''' Load's handler, which then leaves formLoaded False.
    ''' </summary>
    Private Sub Initialize()

        Dim rtnList As DictionaryListItems
        Dim ddItems As Dictionary(Of String, String)
        Dim listItem As DictionaryListItem

        'Get the list of batch files, and bind the combobox controls in the Batch Files Tab.
        rtnList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BatchProcessFiles, False, False)
        ddItems = New Dictionary(Of String, String)
        For Each listItem In rtnList
            ' Descriptions become keys, so two dictionary items with the same description make Add
            ' throw an ArgumentException and stop initialization.
            ddItems.Add(listItem.Description, listItem.ExternalID)
        Next

        'Load combobox for sequence number with values from dictionary
        cboSeqFileName.DataSource = (New BindingSource(ddItems, Nothing))
        cboSeqFileName.DisplayMember = "Key"
        cboSeqFileName.ValueMember = "Value"
        ' Selecting index 0 gives ShowSequenceNumber below a SelectedValue to query; an empty list
        ' makes this assignment throw ArgumentOutOfRangeException.
        cboSeqFileName.SelectedIndex = 0

        'Load combobox for log file names with values from dictionary
        cboLogFileName.DataSource = (New BindingSource(ddItems, Nothing))
        cboLogFileName.DisplayMember = "Key"
        cboLogFileName.ValueMember = "Value"
        cboLogFileName.SelectedIndex = 0

        'Get recovery file list and bind the combobox control in Daily File Recovery group box in the Batch Files Tab.
        rtnList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BatchFiles, False, False)
        ' The same dictionary is cleared and refilled, so the two combos below list the BatchFiles
        ' category, not the BatchProcessFiles one.
        ddItems.Clear()
        For Each listItem In rtnList
            ddItems.Add(listItem.Description, listItem.ExternalID)
        Next

        cboRecoveryFileName.DataSource = (New BindingSource(ddItems, Nothing))
        cboRecoveryFileName.DisplayMember = "Key"
        cboRecoveryFileName.ValueMember = "Value"
        cboRecoveryFileName.SelectedIndex = 0

        'Load combobox for EBT file data with values from dictionary
        cboEBTDataFileName.DataSource = (New BindingSource(ddItems, Nothing))
        cboEBTDataFileName.DisplayMember = "Key"
        cboEBTDataFileName.ValueMember = "Value"
        ' btnEBTDataSearch picks its service method by this combo's index, so the order of the
        ' BatchFiles list decides which query each entry runs.
        cboEBTDataFileName.SelectedIndex = 0

        'Load EBT log type combobox 
        cboEBTLogType.SelectedIndex = 0

        'Set all date fields to a default value
        cccFileDate.Value = Date.Now.AddDays(-1)
        ' File-based searches default to yesterday; the log search dates default to now, which
        ' still passes the "not after now" check when the user clicks later.
        cccStartDate.Value = Date.Now.AddDays(-1)
        cccEndDt.Value = Date.Now
        dtPurgeLogStartDt.Value = Date.Now.AddYears(-1)
        dtPurgeLogEndDt.Value = Date.Now.AddDays(-1)
        dtEBTLogStartDt.Value = Date.Now
        dtEBTLogEndDt.Value = Date.Now
        dtEBTDataFileDate.Value = Date.Now.AddDays(-1)

        'Display next sequence number for first batch file type being displayed
        ShowSequenceNumber()

        'Set up the datagridview control to display EBT log data
        AddEBTEODLogColumns()

        'Get existing connection info provided to QUALATIA for EBT batch file transfers
        GetEBTConnectionInfo()

        'Set this after all columns have been identified and added to each datagridview
        'control or your columns will be doubled on the screen
        dgvEBTData.AutoGenerateColumns = True

    End Sub

    ''' <summary>
    ''' Defines the four log grid columns and ties each to a field of EBTEODLogData by
    ''' DataPropertyName. The DataSource is cleared first because a DataGridView does not allow
    ''' ColumnCount to be set while it is data-bound.
    ''' </summary>
    Private Sub AddEBTEODLogColumns()
        dgvEBTLogData.DataSource = Nothing
        dgvEBTLogData.ColumnCount = 4

        dgvEBTLogData.Columns(0).Name = "LogID"
        dgvEBTLogData.Columns(0).HeaderText = "Log ID"
        dgvEBTLogData.Columns(0).DataPropertyName = "LogID"
        dgvEBTLogData.Columns(0).Width = 100

        dgvEBTLogData.Columns(1).Name = "ProcessID"
        dgvEBTLogData.Columns(1).HeaderText = "Process ID"
        dgvEBTLogData.Columns(1).DataPropertyName = "ProcessID"
        dgvEBTLogData.Columns(1).Width = 120

        dgvEBTLogData.Columns(2).Name = "LogDttm"
        dgvEBTLogData.Columns(2).HeaderText = "Log Datetime"
        dgvEBTLogData.Columns(2).DataPropertyName = "LogDttm"
        dgvEBTLogData.Columns(2).Width = 140

        dgvEBTLogData.Columns(3).Name = "LogText"
        dgvEBTLogData.Columns(3).HeaderText = "Log Text"
        dgvEBTLogData.Columns(3).DataPropertyName = "LogText"
        dgvEBTLogData.Columns(3).Width = 370
        ' The text column takes up the remaining width but never drops below 100 pixels.
        dgvEBTLogData.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgvEBTLogData.Columns(3).MinimumWidth = 100
    End Sub

    ''' <summary>
    ''' Asks the user for a save path and returns it, or an empty string if the dialog closes with
    ''' anything but OK; every caller tests the length before exporting.
    ''' </summary>
    Private Function GetExportFilepath(ByVal defaultFileName As String, ByVal filter As String) As String
        Dim saveFileDlg As SaveFileDialog
        Dim userSelection As DialogResult
        Dim strFileName As String

        saveFileDlg = New SaveFileDialog
        Try
            With saveFileDlg
                .CheckPathExists = True
                .Filter = filter
                .ValidateNames = True
                .Title = "Save File As"
                .OverwritePrompt = True
                ' AddExtension appends the filter's .xls when the user types a name without one,
                ' and OverwritePrompt makes the user confirm replacing an existing file.
                .AddExtension = True
                .FileName = defaultFileName

                userSelection = .ShowDialog()
                If userSelection = DialogResult.OK Then
                    strFileName = .FileName
                Else
                    strFileName = ""
                End If
            End With
            Return strFileName
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Writes the grid's contents to a single worksheet named firstSheetName in a new workbook at
    ''' filename. The dataset is disposed and the cursor restored in Finally even if writing fails,
    ''' and the exception then reaches the calling export handler.
    ''' </summary>
    Private Sub ExportDataExcelFile(ByVal filename As String, ByVal firstSheetName As String, ByVal dataGridSource As DataGridView)

        Dim dsData As DataSet
        Dim sheetName(0) As String

        dsData = DataSetFromDataGridView(dataGridSource, DataGridViewElementStates.Visible, DataGridViewElementStates.None)
        sheetName(0) = firstSheetName
        Me.Cursor = Cursors.WaitCursor
        Try
            CreateExcelWorkbook(filename, sheetName, dsData, True)
        Finally
            dsData.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Queries the next sequence number for the file type selected in cboSeqFileName and shows it
    ''' after the label prefix. After the exception check the returned string is used as the number
    ''' text as is; on failure the error is shown and the label keeps its previous text.
    ''' </summary>
    Private Sub ShowSequenceNumber()

        Dim xmlString As String
        Dim nextSeqNum As String

        Try
            xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetNxtSeqNum(CStr(cboSeqFileName.SelectedValue))
            Dim dsTrans As New DataSetTranslator
            dsTrans.CheckForException(xmlString)
            nextSeqNum = xmlString
            lblSeqNumber.Text = sequenceNumberLabelPrefix & nextSeqNum

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Copies four settings from the service into the Connection Info fields. It has no handler, so
    ''' a failed fetch propagates through Initialize to Load.
    ''' </summary>
    Private Sub GetEBTConnectionInfo()

        Dim ebtConnectionInfo As QUALATIAConnectionInfo

        ebtConnectionInfo = GetConnectionInfoSettings()
        txtReceivePath.Text = ebtConnectionInfo.EBTBatchFileReceivePath
        txtArchivePath.Text = ebtConnectionInfo.FileArchivePath
        umeCheckFreqMin.Text = ebtConnectionInfo.QUALATIAReturnFileServiceInterval
        umeDaysPastRec.Text = ebtConnectionInfo.EBTReconciliationDaysBack

    End Sub

    ''' <summary>
    ''' Fetches the settings XML and wraps it in QUALATIAConnectionInfo. There is no handler here, so
    ''' exceptions go to the caller.
    ''' </summary>
    Private Function GetConnectionInfoSettings() As QUALATIAConnectionInfo
        Dim ebtConnectionInfo As QUALATIAConnectionInfo
        Dim xmlString As String
        Dim sr As IO.StringReader
        Dim dsInfo As dsQUALATIAConnectionInfo
        Dim dsTrans As New DataSetTranslator

        xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetEBTConnectionInfo()
        dsTrans.CheckForException(xmlString)
        sr = New IO.StringReader(xmlString)
        dsInfo = New dsQUALATIAConnectionInfo
        dsInfo.ReadXml(sr)
        ' The dataset read from the XML goes to the wrapper's constructor; btnSaveSettings later
        ' serializes the wrapper's DataSet back to the service.
        ebtConnectionInfo = New QUALATIAConnectionInfo(dsInfo)
        Return ebtConnectionInfo
    End Function

    ''' <summary>
    ''' Error message for seach dates occurring after 'today'
    ''' Modifies the error message 10619
    ''' </summary>
    Private Function DateAfterTodayErrorMsg(ByVal labelString As String) As String
        Dim objResourceMgr As New ResourceManager
        Dim errMsgStr As String

        ' Every lowercase "date " is removed before {0} is filled in, so the removal never touches
        ' the inserted label, such as "End Date" or "File Date".
        errMsgStr = objResourceMgr.GetString(CDec(10619)).Replace("date ", String.Empty)
        errMsgStr = errMsgStr.Replace("{0}", labelString)

        Return errMsgStr
    End Function

#End Region

#Region "Event Handlers and Filters"

    Private Sub frmEBTManagementUtil_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            'get the resource manager instance
            Dim rm As New ResourceManager
            'get the application icon
            Me.Icon = rm.GetIcon(CDec(4182))

            ' The help file path is resolved against the application's base directory; the keyword
            ' set here is the same one tbctlEBT_SelectedIndexChanged sets for the Batch Files tab.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicSystemAdmin, HelpIntegration.MainExecutableModeEnum.Normal)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "100500")
            Initialize()
            formLoaded = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Validates the date range, fetches batch transaction log rows for the file chosen in
    ''' cboLogFileName, binds them to dgvBatchTransLog, then records the file name for export.
    ''' </summary>
    Private Sub btnBatchFileSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatchFileSearch.Click
        Dim xmlString As String
        Dim sr As IO.StringReader
        Dim dsInfo As dsEBTManageUtil
        Dim dsTrans As New DataSetTranslator
        Dim errorMsg As String

        Try
            'Validate the Start Date when a date is entered
            errorMsg = String.Empty

            ' The date controls can hold DBNull, so each is checked before CDate; the checks run
            ' in order and only the first failure is reported.
            If IsDBNull(cccStartDate.Value) Then
                errorMsg = "Please enter a valid Start Date."
            ElseIf IsDBNull(cccEndDt.Value) Then
                errorMsg = "Please enter a valid End Date."
            ElseIf CDate(cccStartDate.Value) > CDate(cccEndDt.Value) Then
                errorMsg = "The End Date must be greater than or equal to the Start Date."
            ElseIf CDate(cccEndDt.Value) > Date.Now Then
                errorMsg = DateAfterTodayErrorMsg("End Date")
            End If

            'Display message and exit if invalid date is entered
            If Not errorMsg = String.Empty Then
                MessageBox.Show(errorMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetBatchTransactionData(CType(cboLogFileName.SelectedValue, String), CDate(cccStartDate.Value), CDate(cccEndDt.Value))
            ' The cursor is reset right after the call and again in Finally, so it is restored
            ' whether or not the call throws.
            Me.Cursor = Cursors.Default

            dsTrans.CheckForException(xmlString)
            sr = New IO.StringReader(xmlString)
            dsInfo = New dsEBTManageUtil
            dsInfo.ReadXml(sr)
            ' Rows are bound before the empty check, so an empty result also clears earlier rows
            ' from the grid.
            dgvBatchTransLog.DataSource = dsInfo.BatchTransLog

            'Display message if no data returned based on search criteria entered                
            If dsInfo.BatchTransLog.Rows.Count = 0 Then
                Dim rm As New ResourceManager
                MsgBox(rm.GetString(CDec(10641)), MsgBoxStyle.Exclamation, Me.Text)
            End If

            ' Export is enabled only when this search returned rows.
            btnBatchFileExportExcel.Enabled = (dsInfo.BatchTransLog.Rows.Count > 0)

            'Store the name of the current batch file before we change it to the export file naming convention so
            'this variable can be used to create text in the UI.  (Eg: 3as = CAT-SUBCAT)
            currentBatchFile = GetSelectedText(cboLogFileName)
            currentBatchFile = currentBatchFile.Replace("/", "-")

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Validates the dates, then loads either the end-of-day log (first log type) or the return
    ''' file service log (any other type) into dgvEBTLogData.
    ''' </summary>
    Private Sub btnSearchEBTLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchEBTLogs.Click

        Try
            'Verify that EndDate is not before StartDate
            If dtEBTLogStartDt.Value > dtEBTLogEndDt.Value Then
                MsgBox("The End Date must be greater than or equal to the Start Date.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            'Verify that EndDate is not after Today
            If dtEBTLogEndDt.Value > Date.Now Then
                MessageBox.Show(DateAfterTodayErrorMsg("End Date"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim xmlString As String
            Me.Cursor = Cursors.WaitCursor
            ' Both service results are read into the same EBTEODLogData table, so the columns
            ' defined in AddEBTEODLogColumns serve both log types.
            If cboEBTLogType.SelectedIndex = 0 Then
                xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetEBTEODLogData(dtEBTLogStartDt.Value, dtEBTLogEndDt.Value)
            Else
                xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetQUALATIAReturnFileServiceData(dtEBTLogStartDt.Value, dtEBTLogEndDt.Value)
            End If
            Me.Cursor = Cursors.Default

            Dim dsTrans As New DataSetTranslator
            dsTrans.CheckForException(xmlString)
            Dim sr As New IO.StringReader(xmlString)
            Dim dsInfo As New dsEBTManageUtil
            dsInfo.ReadXml(sr)
            dgvEBTLogData.DataSource = dsInfo.EBTEODLogData

            'Display message if no data returned based on search criteria entered                
            If dsInfo.EBTEODLogData.Rows.Count = 0 Then
                Dim rm As New ResourceManager
                MsgBox(rm.GetString(CDec(10641)), MsgBoxStyle.Exclamation, Me.Text)
            End If

            btnExportExcelEBTLogs.Enabled = (dsInfo.EBTEODLogData.Rows.Count > 0)

            ' Stores the displayed item text, not the index, for the export's sheet and file
            ' names.
            currentLogType = cboEBTLogType.Items.Item(cboEBTLogType.SelectedIndex).ToString


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Loads one day's data for the chosen EBT file into dgvEBTData through an untyped DataSet,
    ''' whose tables and columns are inferred from the returned XML.
    ''' </summary>
    Private Sub btnEBTDataSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEBTDataSearch.Click

        Dim xmlString As String
        Dim ebtData As DataSet = New DataSet

        Dim dsTrans As New DataSetTranslator

        Try
            If dtEBTDataFileDate.Value > Date.Now Then
                MessageBox.Show(DateAfterTodayErrorMsg("File Date"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Indexes 0 to 2 map to redemption, expired benefit and vendor activity data; every
            ' other index, including -1 when nothing is selected, runs the WIC activity query.
            Select Case cboEBTDataFileName.SelectedIndex
                Case 0
                    xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetRedemptionData(CDate(dtEBTDataFileDate.Value))
                Case 1
                    xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetExpiredBenefitsData(CDate(dtEBTDataFileDate.Value))
                Case 2
                    xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetVendorActivityData(CDate(dtEBTDataFileDate.Value))
                Case Else
                    xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.GetWICActivityData(CDate(dtEBTDataFileDate.Value))
            End Select
            Me.Cursor = Cursors.Default
            dsTrans.CheckForException(xmlString)
            Dim sr As New IO.StringReader(xmlString)
            ebtData.ReadXml(sr)

            ' When the XML yields no table, the grid is unbound instead of being given a table
            ' that does not exist.
            dgvEBTData.DataSource = If(ebtData.Tables.Count > 0, ebtData.Tables.Item(0), Nothing)

            'Display message if no data returned based on search criteria entered                
            If ebtData.Tables.Count = 0 OrElse ebtData.Tables.Item(0).Rows.Count = 0 Then
                Dim rm As New ResourceManager
                MsgBox(rm.GetString(CDec(10641)), MsgBoxStyle.Exclamation, Me.Text)
            End If

            btnExportExcelEBTData.Enabled = (dgvEBTData.Rows.Count > 0)

            currentFileName = GetSelectedText(cboEBTDataFileName)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Names the export from the file stored at the last search: a stored "A-B" gives the sheet
    ''' title "A-B Batch File Log Data " and the default file name "A-BBatchFileLogData".
    ''' </summary>
    Private Sub btnBatchFileExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBatchFileExportExcel.Click
        Dim fileDescription As String

        fileDescription = currentBatchFile & " Batch File Log Data "
        Try

            Dim filename As String
            filename = GetExportFilepath(currentBatchFile & "BatchFileLogData", "*.xls|*.xls")

            If filename.Length > 0 Then
                ExportDataExcelFile(filename, fileDescription, dgvBatchTransLog)
                MsgBox(fileDescription & "file successfully exported to: " & vbCrLf & vbCrLf & filename, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' With a stored log type of "X Y", the default file name is "XYLogData" and the sheet is named
    ''' "X Y Log".
    ''' </summary>
    Private Sub btnExportExcelEBTLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcelEBTLogs.Click
        Dim fileDescription As String

        fileDescription = currentLogType & " Log Data "
        Try

            Dim filename As String
            filename = GetExportFilepath(currentLogType.Replace(" ", "") & "LogData", "*.xls|*.xls")

            If filename.Length > 0 Then
                ExportDataExcelFile(filename, currentLogType & " Log", dgvEBTLogData)
                MsgBox(fileDescription & "file successfully exported to: " & vbCrLf & vbCrLf & filename, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' With a stored file name of "X Y", the default file name is "XYData", the sheet is "X Y Data
    ''' File", and the message starts with "X Y Data file".
    ''' </summary>
    Private Sub btnExportExcelEBTData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportExcelEBTData.Click
        Dim fileDescription As String

        fileDescription = currentFileName & " Data "
        Try

            Dim filename As String
            filename = GetExportFilepath(currentFileName.Replace(" ", "") & "Data", "*.xls|*.xls")

            If filename.Length > 0 Then
                ExportDataExcelFile(filename, fileDescription & "File", dgvEBTData)
                MsgBox(fileDescription & "file successfully exported to: " & vbCrLf & vbCrLf & filename, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted is raised only by user changes, so binding the combo in Initialize
    ''' does not trigger a lookup; Initialize calls ShowSequenceNumber itself.
    ''' </summary>
    Private Sub cboSeqFileName_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSeqFileName.SelectionChangeCommitted
        ShowSequenceNumber()
    End Sub

    ''' <summary>
    ''' Checks the entered number against the shown one and the minimum, then asks the service to
    ''' reset the selected file type's sequence number.
    ''' </summary>
    Private Sub btnResetNxtSeqNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetNxtSeqNum.Click
        Dim xmlString As String
        Try

            If umeSeqNum.Text = String.Empty Then
                MsgBox("Please enter a New Sequence Number.", MsgBoxStyle.Exclamation, Me.Text)
            ElseIf umeSeqNum.Text.Equals(lblSeqNumber.Text.Remove(0, sequenceNumberLabelPrefix.Length)) Then
                MsgBox("The New Sequence Number is the same as the Next Sequence Number." & vbNewLine & "Please enter a different New Sequence Number.", MsgBoxStyle.Exclamation, Me.Text)
            ElseIf umeSeqNum.Value < 1 Then
                MsgBox("The New Sequence Number must be greater than or equal to 1." & vbNewLine & "Please enter a different New Sequence Number.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                Me.Cursor = Cursors.WaitCursor
                xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.ResetSequenceNumber(CType(cboSeqFileName.SelectedValue, String), CLng(umeSeqNum.Value))
                Me.Cursor = Cursors.Default
                Dim dsTrans As New DataSetTranslator
                dsTrans.CheckForException(xmlString)
                ' The label is updated from the entered text and not queried again from the
                ' service.
                lblSeqNumber.Text = sequenceNumberLabelPrefix & umeSeqNum.Text
                MsgBox("The " & GetSelectedText(cboSeqFileName) & " sequence number has been reset.  The next sequence number will be " & umeSeqNum.Text & ".", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the current settings from the service again and overwrites only the four edited
    ''' values, so every other field comes from the service's copy at save time and not from load
    ''' time. The serialized DataSet is then sent back.
    ''' </summary>
    Private Sub btnSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSettings.Click
        Dim xmlString As String
        Try
            Dim connectionInfo As QUALATIAConnectionInfo
            connectionInfo = GetConnectionInfoSettings()
            connectionInfo.EBTBatchFileReceivePath = txtReceivePath.Text
            connectionInfo.FileArchivePath = txtArchivePath.Text
            connectionInfo.QUALATIAReturnFileServiceInterval = umeCheckFreqMin.Text
            connectionInfo.EBTReconciliationDaysBack = umeDaysPastRec.Text

            xmlString = FromObjectToXML(connectionInfo.DataSet)

            Me.Cursor = Cursors.WaitCursor
            xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.SaveEBTConnectionInfo(xmlString)
            Me.Cursor = Cursors.Default
            Dim dsTrans As New DataSetTranslator
            dsTrans.CheckForException(xmlString)
            MsgBox("Settings saved successfully.", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same date-range checks as the log search, then asks the service to purge return
    ''' file service log entries between the two dates.
    ''' </summary>
    Private Sub btnPurgeLogData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurgeLogData.Click
        Try
            If dtPurgeLogStartDt.Value > dtPurgeLogEndDt.Value Then
                MsgBox("The End Date must be greater than or equal to the Start Date.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            If dtPurgeLogEndDt.Value > Date.Now Then
                MessageBox.Show(DateAfterTodayErrorMsg("End Date"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim xmlString As String
            Me.Cursor = Cursors.WaitCursor
            xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.PurgeEBTReturnFileServiceLog(dtPurgeLogStartDt.Value, dtPurgeLogEndDt.Value)
            Me.Cursor = Cursors.Default
            Dim dsTrans As New DataSetTranslator
            dsTrans.CheckForException(xmlString)
            MsgBox("QUALATIA Return File Service log data from " & dtPurgeLogStartDt.Value.ToShortDateString & " to " & dtPurgeLogEndDt.Value.ToShortDateString & " successfully purged. ", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Recovers the selected daily file for the given date. The file date control can hold DBNull,
    ''' so it is checked before CDate.
    ''' </summary>
    Private Sub btnReloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReloadFile.Click

        Try


            If IsDBNull(cccFileDate.Value) Then
                MsgBox("Please enter a valid File Date.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            ElseIf CDate(cccFileDate.Value) > Date.Now Then
                MessageBox.Show(DateAfterTodayErrorMsg("File Date"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            Dim xmlString As String
            Me.Cursor = Cursors.WaitCursor
            xmlString = WIC.ServiceAgents.ServiceInstance.BatchProcessService.RecoverBatchFile(CStr(cboRecoveryFileName.SelectedValue), CDate(cccFileDate.Value))
            Me.Cursor = Cursors.Default
            Dim dsTrans As New DataSetTranslator
            dsTrans.CheckForException(xmlString)
            Dim fileName As String
            fileName = GetSelectedText(cboRecoveryFileName)
            ' Keeps the first three characters, lowercases the rest and trims every trailing "s":
            ' "ABC Items" becomes "ABC item". A description shorter than three characters makes
            ' Substring throw, and HandleException reports it.
            fileName = fileName.Substring(0, 3) & fileName.Substring(3).ToLower.TrimEnd(CType("s", Char))
            ' The string returned by the service, once past the exception check, is shown as part
            ' of the message.
            MsgBox(fileName & " file " & xmlString & " recovered successfully.", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switches the F1 help keyword to match the selected tab; any tab not listed keeps the
    ''' previous keyword.
    ''' </summary>
    Private Sub tbctlEBT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbctlEBT.SelectedIndexChanged
        If tbctlEBT.SelectedTab Is tcBatchFiles Then
            HelpProvider1.SetHelpKeyword(Me, "100500")
        ElseIf tbctlEBT.SelectedTab Is tcConnectionInfo Then
            HelpProvider1.SetHelpKeyword(Me, "100600")
        ElseIf tbctlEBT.SelectedTab Is tcEBTData Then
            HelpProvider1.SetHelpKeyword(Me, "100700")
        End If
    End Sub
#End Region

End Class
