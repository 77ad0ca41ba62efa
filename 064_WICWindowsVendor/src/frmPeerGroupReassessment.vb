' Runs an automatic vendor peer group reassessment, shows the suggested changes in a grid, saves
' the rows the user flags with an effective date, and can export a report to Excel. All handlers
' share mMatchingDS, which is filled in one of two ways: through ReassessmentDataset before the
' form loads, which opens the form for viewing only, or by btnReassess calling the service agent.
' btnOK and the report handler narrow the Reassessments and CategoryMatching tables by setting
' RowFilter on their DefaultView, and a filter set in one handler stays in force until some code
' resets it. Validation errors are gathered as Rules and raised together as a single
' FormVerificationException.
Option Explicit On

Imports WIC.Common.Security
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS

Imports WIC.Utilities
Imports WIC.LocalCache


Public Class frmPeerGroupReassessment
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' One agent per form instance, used both to run the reassessment and to save the flagged rows.
    ''' </summary>
    Private mAgent As New WIC.ServiceAgents.VendorServicesAgent()
    ''' <summary>
    ''' Nothing until the ReassessmentDataset setter or btnReassess fills it. btnOK treats Nothing
    ''' as "no vendor selected".
    ''' </summary>
    Private mMatchingDS As WIC.Vendor.dsPeerGroupReassessment

    '***Public Properties***
    Public WriteOnly Property ReassessmentDataset() As WIC.Vendor.dsPeerGroupReassessment
        Set(ByVal value As WIC.Vendor.dsPeerGroupReassessment)
            ' Only the Load handler binds this dataset to the grid, so it has to be set before the
            ' form is shown to appear there.
            mMatchingDS = value
        End Set
    End Property

    '***Form Events***
    Private Sub frmPeerGroupReassessment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ctl As System.Windows.Forms.Control

        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VendorIcon)
        ' Initialize help provider
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        ' The help topic is found by the ID given as the keyword on the next line, because the
        ' navigator is set to TopicId.
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "23300")

        ' The grid's columns are defined at design time, including colChange. Without this line,
        ' binding would add a column for every field in the table.
        dgvVendors.AutoGenerateColumns = False

        ' Defaults to today, the earliest date that btnOK accepts.
        uccEffectiveDate.Value = Today

        'Populate the data grid
        'If it is the selected reassessment datagrid then the dataset is already filled
        If Not IsNothing(mMatchingDS) Then
            ' A dataset supplied from outside is only shown. Running a reassessment would replace
            ' it, and the details lookup is turned off in this mode.
            btnReassess.Enabled = False
            btnShowDetails.Enabled = False

            dgvVendors.DataSource = mMatchingDS.Reassessments

            'Select the first cell in the grid
            If dgvVendors.RowCount > 0 Then
                dgvVendors.Rows(0).Cells(0).Selected = True
            End If

            ' The report is built from the dataset's rows, so it is offered only when the grid has
            ' at least one row.
            btnGenerateReport.Enabled = (dgvVendors.RowCount > 0)
        End If

        ' Each direct child control gets its own name as its Tag. btnOK passes dgvVendors.Tag and
        ' uccEffectiveDate.Tag to each Rule it builds. Controls nested inside containers are not
        ' reached by this loop.
        For Each ctl In Controls
            ctl.Tag = ctl.Name
        Next
    End Sub

    Private Sub btnReassess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReassess.Click
        Dim ctl, assessmentCtls As System.Windows.Forms.Control
        Dim noMatchesString As String
        Dim i As Integer

        Cursor = Cursors.WaitCursor

        Try

            ' The service result replaces any earlier dataset completely and is rebound at once.
            ' The number of unmatched vendors then picks one of three outcomes: none, one to ten,
            ' or more than ten.
            mMatchingDS = mAgent.ReassessPeerGroups()
            dgvVendors.DataSource = mMatchingDS.Reassessments

            If mMatchingDS.NoMatches.Rows.Count = 0 Then
                If (dgvVendors.RowCount = 0) Then
                    ' With no rows there is nothing to accept, so the form becomes close-only.
                    ' Every control is disabled, the Change column is locked, OK is hidden, and
                    ' Cancel is re-enabled and relabelled "Close".
                    For Each assessmentCtls In Controls
                        assessmentCtls.Enabled = False
                    Next

                    dgvVendors.Columns(colChange.Index).ReadOnly = True
                    dgvVendors.InvalidateColumn(colChange.Index)
                    dgvVendors.Update()

                    btnOK.Visible = False
                    btnCancel.Text = "Close"
                    btnCancel.Enabled = True

                    MsgBox("Based on the Automatic Reassessment Process, no Peer Group changes are suggested for update.", MsgBoxStyle.Information, Me.Text)
                Else
                    If dgvVendors.RowCount > 0 Then
                        dgvVendors.Rows(0).Cells(0).Selected = True
                    End If

                    ' Enabling every control also turns btnReassess back on, which is why it is
                    ' switched off again below. This keeps the reassessment to one run per form.
                    For Each ctl In Controls
                        ctl.Enabled = True
                    Next

                    btnReassess.Enabled = False

                End If
            ElseIf mMatchingDS.NoMatches.Rows.Count <= 10 Then
                ' Concatenating onto Nothing in VB behaves as concatenating onto an empty string.
                ' For example, two unmatched rows produce two lines of the form "VendorID -
                ' Vendor", each ending in CrLf.
                noMatchesString = Nothing

                'Grab all of the vendors that didn't match to a peer group
                For i = 0 To mMatchingDS.NoMatches.Rows.Count - 1
                    noMatchesString &= mMatchingDS.NoMatches.Rows(i).Item("VendorID") & " - " & mMatchingDS.NoMatches.Rows(i).Item("Vendor") & ControlChars.CrLf
                Next

                MsgBox("The following vendors do not match any peer group:" & ControlChars.CrLf & ControlChars.CrLf & noMatchesString, MsgBoxStyle.Exclamation, Me.Text)

                ' After the unmatched vendors are listed, the grid is handled exactly as in the
                ' no-unmatched case, except that no message is shown when it is empty.
                If (dgvVendors.RowCount = 0) Then
                    For Each assessmentCtls In Controls
                        assessmentCtls.Enabled = False
                    Next

                    dgvVendors.Columns(colChange.Index).ReadOnly = True
                    dgvVendors.InvalidateColumn(colChange.Index)
                    dgvVendors.Update()

                    btnOK.Visible = False
                    btnCancel.Text = "Close"
                    btnCancel.Enabled = True
                Else
                    If dgvVendors.RowCount > 0 Then
                        dgvVendors.Rows(0).Cells(0).Selected = True
                    End If

                    For Each ctl In Controls
                        ctl.Enabled = True
                    Next

                    btnReassess.Enabled = False
                End If
            Else
                ' More than ten unmatched vendors locks the form even if the grid has rows.
                For Each assessmentCtls In Controls
                    assessmentCtls.Enabled = False
                Next

                dgvVendors.Columns(colChange.Index).ReadOnly = True
                dgvVendors.InvalidateColumn(colChange.Index)
                dgvVendors.Update()

                btnOK.Visible = False
                btnCancel.Text = "Close"
                btnCancel.Enabled = True

                MsgBox("More than ten vendors do not match any peer group. Please contact the help desk for assistance.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            ' Any failure in the service call or rebinding is reported here. Execution then
            ' continues, so the cursor below is still reset.
            HandleException(ex, Me.Text)
        End Try

        Cursor = Cursors.Default
    End Sub

    Private Sub btnShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDetails.Click
        Dim frmPeerGroupReassessmentDetailsForm As frmPeerGroupReassessmentDetails
        Dim dtNew As DataTable

        Try
            'Match the selected vendor from the datagrid with the reassessmentdetails dataset
            mMatchingDS.Tables("CategoryMatching").DefaultView.RowFilter = "VendorID = '" & dgvVendors.Rows(dgvVendors.SelectedCells(0).RowIndex).Cells(0).Value & "'"

            If mMatchingDS.Tables("CategoryMatching").DefaultView.Count < 1 Then
                MsgBox("The details for the selected vendor reassessment was not found.", MsgBoxStyle.Exclamation, Me.Text)

                Exit Sub
            End If

            'Create a new table with only the rows for the selected vendor
            dtNew = mMatchingDS.Tables("CategoryMatching").DefaultView.ToTable()

            'Create an instance of the Details Form and pass it the filtered table
            frmPeerGroupReassessmentDetailsForm = New frmPeerGroupReassessmentDetails(dtNew)
            frmPeerGroupReassessmentDetailsForm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly.
            frmPeerGroupReassessmentDetailsForm.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim objRules As Rules
        Dim sbVendorsToNotify As Text.StringBuilder
        Dim vendors As VendorListItems
        Dim i As Integer

        Try
            objRules = New Rules()

            'Check to see if at least one value is selected
            If Not IsNothing(mMatchingDS) Then
                ' The filter is applied only to count the flagged rows, then cleared on both
                ' branches so the grid shows every row again.
                mMatchingDS.Reassessments.DefaultView.RowFilter = "Update = True"

                If mMatchingDS.Reassessments.DefaultView.Count = 0 Then
                    mMatchingDS.Reassessments.DefaultView.RowFilter = ""
                    objRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "You must select at least one vendor to reassign.", "", CStr(dgvVendors.Tag)))
                Else
                    mMatchingDS.Reassessments.DefaultView.RowFilter = ""
                End If
            Else
                ' With no dataset at all, this is reported with the same message as having no
                ' flagged rows. The exception thrown below then means the later code never touches
                ' a null dataset.
                objRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "You must select at least one vendor to reassign.", "", CStr(dgvVendors.Tag)))
            End If

            sbVendorsToNotify = Nothing
            vendors = Nothing

            ' The date must parse and must not be earlier than today. The word "Date" in the
            ' shared message template is replaced with this form's label text.
            If Not IsDate(uccEffectiveDate.Value) OrElse (CDate(uccEffectiveDate.Value) < Today) Then
                objRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(WIC.Common.ResourceManager.EditErrorMessagesTypeEnum.NoCurrentDateEarlierThanToday).Replace("Date", lblEffectiveDate.Text), "", CStr(uccEffectiveDate.Tag)))
            End If

            If objRules.Count > 0 Then
                ' All collected errors are raised at once in one exception, which the catch below
                ' hands to HandleException.
                Throw New FormVerificationException(objRules)
            End If

            ClearHalo()

            mMatchingDS.Reassessments.DefaultView.RowFilter = "Update = True"

            If mMatchingDS.Reassessments.DefaultView.Count > 0 Then
                mMatchingDS.Reassessments.DefaultView.RowFilter = ""
                ' The grid's pending edits are committed into the rows before the whole dataset is
                ' sent to the agent along with the effective date.
                mMatchingDS.AcceptChanges()

                mAgent.SavePeerGroupReassessments(CDate(uccEffectiveDate.Value), mMatchingDS)

                If chkNotificationLetters.Checked = True Then
                    ' Letters go only to the vendors flagged for update.
                    mMatchingDS.Reassessments.DefaultView.RowFilter = "Update = True"

                    If mMatchingDS.Reassessments.DefaultView.Count > 0 Then
                        sbVendorsToNotify = New Text.StringBuilder

                        For i = 0 To mMatchingDS.Reassessments.DefaultView.Count - 1
                            ' Builds a comma-separated ID list. For example, IDs 101 and 205 give
                            ' "101,205,", and the length cut below trims it to "101,205". The
                            ' Count > 0 check guarantees there is a trailing comma to remove.
                            sbVendorsToNotify.Append(mMatchingDS.Reassessments.DefaultView.Item(i).Item("VendorID") & ",")
                        Next

                        'Remove the comma on the end of the id string
                        sbVendorsToNotify.Length = sbVendorsToNotify.Length - 1

                        'Get the list items of the vendors that were updated
                        vendors = DirectCast(WIC.ServiceAgents.Instance.VendorServicesAgent().Search(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                                     Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, sbVendorsToNotify.ToString, Nothing, Nothing, Nothing, _
                                     Nothing, Nothing, Nothing, True, Nothing), VendorListItems)

                        ' Create the frmSendFormLetters 
                        Using frmSendLetters As New frmSendFormLetters(Me.Icon, "Peer Group Reassessment Notification")
                            ' The letters form is given the found vendors directly and set to list
                            ' them rather than run its own search.
                            frmSendLetters.SearchModeEnabled = False
                            frmSendLetters.radCustomLetterType.Checked = True
                            frmSendLetters.VendorListItems = vendors
                            frmSendLetters.SearchMode = frmSendFormLetters.SearchModeEnum.VendorListItem
                            frmSendLetters.SetSearchResults(Nothing)
                            frmSendLetters.HelpTopicID = "23500"
                            frmSendLetters.ShowDialog()
                        End Using
                    End If
                End If
            End If

            ' Setting DialogResult closes the modal form. This is reached only when validation,
            ' the save and any letter sending all completed without an exception.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the dialog without saving. This is also the only exit left when the form has been
        ' made close-only.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnGenerateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateReport.Click

        Dim dlgSave As New SaveFileDialog
        Dim objUser As WIC.[Shared].Security.AuthenticationManager
        Dim objCountyList As Counties
        Dim dtNew As DataSet
        Dim conversion As DatasetExcelConversion
        Dim col As Integer
        Dim lrd As LocalReferenceData
        Dim format() As String
        Dim alignment() As Integer
        Dim matchingRow As DataRow
        Dim row As DataRow

        Dim i As Integer

        Dim objTranslator As DRALENIA.BPDS.DataAccess.Translator
        Dim report As WIC.Vendor.Vendor_Report
        Dim vendorsReReport As Vendors_Report
        Dim vendorReport As WIC.Vendor.Vendor_Report
        Dim result As String


        Cursor = Cursors.WaitCursor

        Try
            ' Offers .xlsx files by default.
            dlgSave.Filter = "Excel files (*.xlsx)|*.xlsx|All files (*.*)|*.*"

            If dlgSave.ShowDialog() = DialogResult.OK Then
                conversion = New DatasetExcelConversion

                ' Empty arrays are passed to ConvertDataSetToFile below; the formats and
                ' alignments are supplied through the conversion object's collections instead.
                ReDim format(-1)
                ReDim alignment(-1)

                objUser = New WIC.[Shared].Security.AuthenticationManager()
                objTranslator = New DRALENIA.BPDS.DataAccess.Translator()
                vendorsReReport = New Vendors_Report

                ' Every vendor's report data arrives as an XML string from the service and is
                ' deserialized into Vendors_Report. Rows are looked up in it by VendorId.
                result = ServiceAgents.ServiceInstance.VendorServices.GetAllVendors_Report()
                vendorsReReport = CType(WIC.Common.Utilities.FromXMLToObject(result, vendorsReReport.GetType), Vendors_Report)

                objCountyList = New WIC.Utilities.Counties
                lrd = New LocalReferenceData
                ' The county list is loaded from local reference data so county codes can be
                ' turned into county names.
                lrd.GetData(LocalReferenceData.TableEnum.County, WIC.Utilities.Mapping.CountyMapping.GetMappings, objCountyList)

                matchingRow = Nothing
                report = Nothing

                dtNew = New DataSet
                ' The table gets 17 columns: seven for vendor details, current and suggested peer
                ' group, then eight assessment criteria. The header positions below are calculated
                ' from that count.
                dtNew.Tables.Add()

                With dtNew.Tables(0).Columns
                    .Add("VendorID").Caption = "ID"
                    .Add("Stamp").Caption = "Stamp Number"
                    .Add("VendorName").Caption = "Name"
                    .Add("Address1").Caption = "Street Address"
                    .Add("City").Caption = "City"
                    .Add("County").Caption = "County"
                    .Add("Zip").Caption = "ZIP"
                    .Add("CurrentPeerGroup").Caption = "Peer Group"
                    .Add("SuggestedPeerGroup").Caption = "Peer Group"
                    .Add("SalesVolume").Caption = "Sales Volume"
                    .Add("WICSales").Caption = "WIC Sales"
                    .Add("CashRegisters").Caption = "Number of Cash Registers"
                    .Add("SquareFeet").Caption = "Square Footage"
                    .Add("GeographicArea").Caption = "Geographic Area"
                    .Add("StoreType").Caption = "Store Type"
                    .Add("Scanners").Caption = "Scanners"
                    .Add("Above50Percent").Caption = "Above 50%"
                End With

                col = dtNew.Tables(0).Columns.Count

                ' One report row is built per CategoryMatching row. The Reassessments view is
                ' narrowed to the same vendor so that its first visible row supplies the current
                ' and suggested peer groups.
                For Each matchingRow In mMatchingDS.Tables("CategoryMatching").Rows()
                    mMatchingDS.Reassessments.DefaultView.RowFilter = "VendorID = '" & matchingRow.Item("VendorID") & "'"

                    row = dtNew.Tables(0).NewRow
                    ' A linear search over all vendors. report is assigned only when the IDs
                    ' match.
                    For Each vendorReport In vendorsReReport
                        If vendorReport.VendorId = matchingRow.Item("VendorID") Then
                            report = vendorReport
                            Exit For
                        End If
                    Next

                    row.Item(0) = report.VendorId
                    row.Item(1) = report.StampNumber
                    row.Item(2) = report.TradeName
                    row.Item(3) = report.PhysicalAddress1
                    row.Item(4) = report.PhysicalCity

                    ' The county name is filled in only when a matching code is found. Otherwise
                    ' the County cell stays empty.
                    For Each County As WIC.Utilities.County In objCountyList
                        If County.CountyCode = report.CountyCode Then
                            row.Item(5) = County.Name
                            Exit For
                        End If
                    Next

                    row.Item(6) = report.PhysicalZipCode
                    ' Item(0) needs at least one Reassessments row for this vendor. If there is
                    ' none, an exception is thrown, which the catch reports and the report is not
                    ' written.
                    row.Item(7) = mMatchingDS.Reassessments.DefaultView.Item(0).Item(mMatchingDS.Reassessments.CurrentPeerGroupColumn.Ordinal())
                    row.Item(8) = mMatchingDS.Reassessments.DefaultView.Item(0).Item(mMatchingDS.Reassessments.SuggestedPeerGroupColumn.Ordinal())

                    ' The criteria are copied by position. Column 9 (SalesVolume) takes
                    ' CategoryMatching ordinal 0, and column 16 (Above50Percent) takes ordinal 7.
                    For i = 9 To row.Table.Columns.Count - 1
                        row.Item(i) = matchingRow.Item(i - 9)
                    Next i

                    dtNew.Tables(0).Rows.Add(row)
                Next

                ' Clears the per-vendor filter so the grid shows every reassessment again.
                mMatchingDS.Reassessments.DefaultView.RowFilter = ""

                ' The points read as (column, row). With 17 columns, the title rows span columns 2
                ' to 15, the run date and time labels sit in column 16 with their values in column
                ' 17, and row 4 is left blank as a spacer.
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("VND072", New Point(1, 1), New Point(1, 1), DatasetExcelConversion.HorizontalAlignment.xlLeft))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry(objUser.CurrentUser.FullName, New Point(1, 2), New Point(1, 2), DatasetExcelConversion.HorizontalAlignment.xlLeft))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry(WIC.LocalCache.BusinessRules.GetReportHeading(), New Point(2, 1), New Point(col - 2, 1), DatasetExcelConversion.HorizontalAlignment.xlCenter, True))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Peer Group Reassessment Report", New Point(2, 2), New Point(col - 2, 2), DatasetExcelConversion.HorizontalAlignment.xlCenter, True))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry(Today.ToString("MM/dd/yyyy"), New Point(2, 3), New Point(col - 2, 3), DatasetExcelConversion.HorizontalAlignment.xlCenter))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Run Date  ", New Point(col - 1, 1), New Point(col - 1, 1), DatasetExcelConversion.HorizontalAlignment.xlLeft))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry(Today.ToString("MM/dd/yyyy"), New Point(col, 1), New Point(col, 1), DatasetExcelConversion.HorizontalAlignment.xlRight))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Run Time  ", New Point(col - 1, 2), New Point(col - 1, 2), DatasetExcelConversion.HorizontalAlignment.xlLeft))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry(Now.ToLongTimeString, New Point(col, 2), New Point(col, 2), DatasetExcelConversion.HorizontalAlignment.xlRight))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("", New Point(1, 4), New Point(col, 4), DatasetExcelConversion.HorizontalAlignment.xlLeft))
                ' These group headings match the column layout: columns 1–7 are vendor details, 8
                ' and 9 are the current and suggested peer groups, and 10–17 are the eight
                ' criteria.
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Vendor Information", New Point(1, 5), New Point(7, 5), DatasetExcelConversion.HorizontalAlignment.xlCenter, , True))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Current", New Point(8, 5), New Point(8, 5), DatasetExcelConversion.HorizontalAlignment.xlCenter))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Suggested", New Point(9, 5), New Point(9, 5), DatasetExcelConversion.HorizontalAlignment.xlCenter))
                conversion.HeaderEntries.Add(New DatasetExcelConversion.HeaderEntry("Peer Group Assessment Criteria", New Point(10, 5), New Point(17, 5), DatasetExcelConversion.HorizontalAlignment.xlCenter, , True))

                ' Format keys are 1-based column numbers. The ID and stamp number are kept as
                ' text, and column 7 (ZIP) gets a ZIP+4 pattern.
                conversion.Formats.Add(1, "@")
                conversion.Formats.Add(2, "@")
                conversion.Formats.Add(7, "00000-0000")

                conversion.ColumnHeadingAlignments.Add(1, DatasetExcelConversion.HorizontalAlignment.xlCenter)
                conversion.ColumnHeadingAlignments.Add(2, DatasetExcelConversion.HorizontalAlignment.xlCenter)
                ' Columns 8 and 9 both carry the caption "Peer Group"; the row-5 headings above
                ' tell them apart.
                conversion.ColumnHeadingAlignments.Add(8, DatasetExcelConversion.HorizontalAlignment.xlCenter)
                conversion.ColumnHeadingAlignments.Add(9, DatasetExcelConversion.HorizontalAlignment.xlCenter)

                conversion.HeadingsHaveBottomBorder = True
                conversion.PrintOrientation = DatasetExcelConversion.PaperOrientation.xlLandscape
                conversion.DefaultAllFormatsToText = False

                ' The workbook is written to the path chosen in the save dialog.
                conversion.ConvertDataSetToFile(dtNew, format, alignment, dlgSave.FileName, True, Nothing)

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Resets the cursor on every path, including when the save dialog is cancelled or the
            ' report fails.
            Cursor = Cursors.Default
        End Try

    End Sub
End Class
