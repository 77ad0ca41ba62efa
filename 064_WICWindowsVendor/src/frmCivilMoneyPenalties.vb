' Collects a date range and an output choice for the Vendor Civil Money Penalties Report,
' validates them, and then renders the fetched penalty records either through the reporting layer
' or into an Excel workbook built cell by cell. Clicking OK runs Verify, which throws a
' FormVerificationException when any broken rule is found; otherwise the vendor service returns
' XML that a Translator loads into mCMPListItems, and the dialog closes with OK. The radio buttons
' are read on demand by ReportDestination and OutputFileFormat, and the date controls are read by
' StartDate and EndDate. GenerateCivilMoneyPenaltiesReport and SaveExcelOutput both consume
' mCMPListItems and set it to Nothing afterwards, so each load feeds one output.
Imports WIC.Windows.Common
Imports WIC.Vendor
Imports WIC.Participant
Imports WIC.Reporting
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Shared
Imports WIC.Shared
Imports WIC.Shared.Settings
Imports WIC.Common
Imports WIC.Windows.Reporting
Imports WIC.ServiceAgents
Imports System.Text
Imports Microsoft.Office.Interop.Excel

Public Class frmCivilMoneyPenalties

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    'WinBatch Constants to send a label to the printer.

    Public Const Avery4013 As String = "Avery4013"
    Public Const Avery5160 As String = "Avery5160"
    Public Const Avery5163 As String = "Avery5163"
    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const AddressLabelPrinter As String = "Address Label Printer"
    Private Const LabelType As String = "Label Type"

#Region "Module Level Variables"

    Private mStartDate As Date
    Private mEndDate As Date
    Private mStaffMemberName As String
    Private mDataGreaterThanToday As Boolean = False
    ''' <summary>
    ''' Set by the caller before Verify runs. When True, a date later than today is rejected; when
    ''' False, a date earlier than today is rejected instead. Each flag therefore picks which of the
    ''' two rules applies to its control.
    ''' </summary>
    Private mCheckFromDateGreaterThanToday As Boolean = False
    Private mCheckToDateGreaterThanToday As Boolean = False

    ''' <summary>
    ''' Holds the penalty rows loaded by btnOK_Click. Both output methods read it and then set it to
    ''' Nothing, so it must be reloaded before a second output.
    ''' </summary>
    Private mCMPListItems As New CivilMoneyPenaltyListItems()

    Private mStateOfficeReportEnum As StateOfficeReportEnum
    Private mInvokedFrom As InvokedFromEnum

    Private mOutputFileFormat As OutputFileFormat
    Private mOutputDestination As OutputDestination
    Private UserProfile As WIC.Security.UserProfile

#End Region

#Region "Broken Rules Instantiation"
    ' The Broken Rules collection holds all of the validation errors for this form.
    ' When a user action causes a data validation (a server call in this case),
    ' the broken rules results are placed in the collection. When the collection is
    ' identified as containing at least one entry, the form is responsible for
    ' informing the user of the validation errors. The Rules class provides a way to add 
    ' entries to the collection and generate entries from Exceptions.
    Private mBrokenRules As New DRALENIA.BPDS.Rules()
    ''' <summary>
    ''' Supplies the validation message text that Verify looks up by numeric id. Some texts carry a
    ''' {Control Label} placeholder, which Verify replaces with a label.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager()

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Exposes the same field that the output methods clear, so after an output this getter returns
    ''' Nothing.
    ''' </summary>
    Public Property CMPListItems() As CivilMoneyPenaltyListItems
        Get
            Return mCMPListItems
        End Get
        Set(ByVal value As CivilMoneyPenaltyListItems)
            Me.mCMPListItems = value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            ' An empty date control holds DBNull, which is returned as Nothing, that is
            ' Date.MinValue. Callers therefore cannot tell a blank control from the minimum date.
            Return If(uccFrom.Value Is DBNull.Value, Nothing, CDate(uccFrom.Value))
        End Get
        Set(ByVal value As Date)
            mStartDate = value
            ' The getter reads the control, not mStartDate, so the control's current value always
            ' wins over what was last assigned here.
            uccFrom.Value = mStartDate.ToShortDateString
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return If(uccTo.Value Is DBNull.Value, Nothing, CDate(uccTo.Value))
        End Get
        Set(ByVal value As Date)
            ' mEndDate receives the short date string converted back to a Date, while the control
            ' receives the Date itself. The getter again reads only the control.
            mEndDate = value.ToShortDateString
            uccTo.Value = value
        End Set
    End Property

    Public Property CheckFromDateGreaterThanToday() As Boolean
        Get
            Return mCheckFromDateGreaterThanToday
        End Get
        Set(ByVal value As Boolean)
            mCheckFromDateGreaterThanToday = value
        End Set
    End Property

    Public Property CheckToDateGreaterThanToday() As Boolean
        Get
            Return mCheckToDateGreaterThanToday
        End Get
        Set(ByVal value As Boolean)
            mCheckToDateGreaterThanToday = value
        End Set
    End Property

    Public Property StateOfficeReportType() As StateOfficeReportEnum
        Get
            Return mStateOfficeReportEnum
        End Get
        Set(ByVal value As StateOfficeReportEnum)
            mStateOfficeReportEnum = value
        End Set
    End Property

    Public Property ReportDestination() As OutputDestination
        Get

            ' The destination is recomputed from the radio buttons on every read, so a value
            ' assigned through the setter is overwritten the next time the property is read. Both
            ' save options map to File; OutputFileFormat is what tells PDF from Excel.
            If rdoSaveAsPDF.Checked Then
                mOutputDestination = OutputDestination.File
            ElseIf rdoSaveAsExcel.Checked Then
                mOutputDestination = OutputDestination.File
            ElseIf rdoSendToPrinter.Checked Then
                mOutputDestination = OutputDestination.Printer
            Else
                mOutputDestination = OutputDestination.Viewer
            End If

            Return mOutputDestination


        End Get
        Set(ByVal value As OutputDestination)
            mOutputDestination = value
        End Set
    End Property

    Public Property OutputFileFormat() As OutputFileFormat
        Get
            ' Mirrors ReportDestination. Only the two save buttons yield a file format; printer or
            ' on-screen output gives None.
            If rdoSaveAsPDF.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.Pdf
            ElseIf rdoSaveAsExcel.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.Excel
            ElseIf rdoSendToPrinter.Checked Then
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.None
            Else
                mOutputFileFormat = WIC.Reporting.OutputFileFormat.None
            End If
            Return mOutputFileFormat

        End Get
        Set(ByVal value As OutputFileFormat)
            mOutputFileFormat = value
        End Set
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is appended directly to the application's base directory, so it has to be
            ' a relative path like the one built in the Load handler.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

#End Region

#Region "Form Events"

    Private Sub frmCivilMoneyPenalties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor is reset in Finally, so it is restored even if initialisation throws.
        Cursor = Cursors.WaitCursor

        'Setting Header Title of WIC Screen
        Me.Text = "Generate Vendor Civil Money Penalties Report"

        'Implementing help namespace

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' The keyword is treated as a topic id because of the navigator set on the line before.
        HelpProvider1.SetHelpKeyword(Me, "28300")

        ' Initialize the form
        ' doing default set up in load event
        Try

            ' These defaults only store fields. The getters of both properties read the radio
            ' buttons, so the effective output still follows whichever button is checked.
            ReportDestination = WIC.Reporting.OutputDestination.Viewer
            Dim ReportOutputFormat As WIC.Reporting.OutputFileFormat = WIC.Reporting.OutputFileFormat.None
            OutputFileFormat = ReportOutputFormat

            ' set default values for the date range
            uccFrom.Text = ""
            ' Clearing the text and the null-date label keeps an unset date control showing blank
            ' rather than placeholder text.
            uccFrom.NullDateLabel = ""
            uccTo.Text = ""
            uccTo.NullDateLabel = ""

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub
#End Region

#Region "Events and Event Handlers"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            ' Check for any pre-adapter validations.
            Try


                ' Verify throws FormVerificationException when any rule is broken. The inner Catch
                ' hands it to HandleException and DialogResult stays unset, so the dialog remains
                ' open for correction.
                Verify()

                ' Value is assigned straight to Date; Verify has already rejected empty values in
                ' enabled controls.
                Dim startdate As Date = uccFrom.Value
                Dim enddate As Date = uccTo.Value
                Dim results As String
                Dim t As DRALENIA.BPDS.DataAccess.Translator = New DRALENIA.BPDS.DataAccess.Translator()
                ' A fresh collection is created on every click, so rows from an earlier click are
                ' discarded and the Translator fills an empty list.
                mCMPListItems = New CivilMoneyPenaltyListItems()

                ' Dates are sent as short date strings, so their text follows the current
                ' culture's short date pattern.
                results = ServiceInstance.VendorServices().GetCMPsReportData(startdate.ToShortDateString, enddate.ToShortDateString)
                t.fromXML(results, DirectCast(mCMPListItems, DRALENIA.BPDS.BusinessObjectCollection))
                ' These are two successive single-key sorts, PenaltyDate first and then
                ' StampNumber. Whether rows with equal stamp numbers keep date order depends on
                ' whether the collection's Sort is stable.
                DirectCast(mCMPListItems, DRALENIA.BPDS.BusinessObjectCollection).Sort("PenaltyDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                DirectCast(mCMPListItems, DRALENIA.BPDS.BusinessObjectCollection).Sort("StampNumber", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Setting DialogResult closes a modally shown form. The caller can then read
                ' CMPListItems and the date properties.
                DialogResult = DialogResult.OK

            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try

        Finally
            ' Only the cursor is reset here; exceptions have already been handled by the inner
            ' Catch.
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub rdoDisplayOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDisplayOnScreen.Click
        ' These Click handlers store a destination, but ReportDestination's getter recomputes it
        ' from the checked button. What the getter returns therefore comes from the radio buttons,
        ' not from these assignments.
        ReportDestination = OutputDestination.Viewer
    End Sub

    Private Sub rdoSendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSendToPrinter.Click
        ReportDestination = OutputDestination.Printer
    End Sub

    Private Sub rdoSaveAsPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveAsPDF.Click
        ReportDestination = OutputDestination.File
    End Sub

    Private Sub rdoSaveAsExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveAsExcel.Click
        ReportDestination = OutputDestination.File
    End Sub

    Private Sub frmCivilMoneyPenalties_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            ' Releasing objects in memory
            mBrokenRules = Nothing
            mResourceManager = Nothing

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try


    End Sub


#End Region

#Region "Private Methods"

    'Purpose: Retrieve data from business layer and set the object variable to store staff name.
    '
    Private Sub GetUserProfile()

        ' Obtain a reference to the authentication manager.
        ' This object contains the current user information
        ' retrieved during the application logon process.

        Dim manager As WIC.Shared.Security.AuthenticationManager
        ' Reads the logged-on user's id from the authentication manager and fetches the profile
        ' through the system services agent. Only FullName is kept, in mStaffMemberName, which
        ' GenerateCivilMoneyPenaltiesReport sends as the USERNAME parameter; until this runs, that
        ' parameter is Nothing.
        manager = New WIC.Shared.Security.AuthenticationManager()

        Dim currentUserId As String

        Dim userProfile As New WIC.Security.UserProfile()
        Try


            ' Obtain a reference to the current user's profile.

            currentUserId = manager.CurrentUser.UserId
            userProfile = Instance.SystemServicesAgent.GetUserProfile(currentUserId)

            mStaffMemberName = userProfile.FullName

        Catch ex As System.Exception
            ' Any failure goes back to the caller; the Finally only drops the local profile
            ' reference.
            Throw ex
        Finally
            ' Release the object reference
            userProfile = Nothing
        End Try


    End Sub

    ''' <summary>
    ''' Builds the broken-rules list from the date controls and throws FormVerificationException in
    ''' Finally when the list is not empty. Callers learn of a failure only through that exception.
    ''' The checks run only while grpDateRange is visible.
    ''' </summary>
    Private Sub Verify()
        ' These locals become True only when the matching check flag is on and the date is not
        ' after today. They select which range comparison runs below.
        Dim ValidFromDateGreaterThanToday As Boolean = False
        Dim ValidToDateGreaterThanToday As Boolean = False
        Try

            ' Clearing first keeps rules from a previous click out of this result.
            mBrokenRules.Clear()

            ClearHalo()

            If grpDateRange.Visible Then

                ' Perform the attendee count

                If uccFrom.Enabled And uccFrom.Value Is DBNull.Value Then
                    ' A required-date rule is raised only for an enabled, empty control. The
                    ' control's Tag supplies both the label text inserted into the message and the
                    ' rule's last argument.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10011, Decimal)).Replace("{Control Label}", uccFrom.Tag), "", CType(uccFrom.Tag, String))
                ElseIf uccFrom.Value IsNot DBNull.Value Then
                    If mCheckFromDateGreaterThanToday Then
                        ' With the flag on, a From date after today is rejected. For example,
                        ' tomorrow fails, while today passes and marks the From date valid for the
                        ' later range check.
                        If uccFrom.Value > Date.Today Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10096, Decimal)).Replace("{Control Label}", "From Date"), "", CType(uccFrom.Tag, String))
                        Else
                            ValidFromDateGreaterThanToday = True
                        End If
                    Else
                        ' With the flag off, the opposite rule applies: a From date before today
                        ' is rejected, so yesterday fails while today and later dates pass.
                        If uccFrom.Value < Date.Today Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10005, Decimal)), "", CType(uccFrom.Tag, String))
                        End If
                    End If
                End If
                ' The To control goes through the same three cases, using its own message ids.
                If uccTo.Enabled And uccTo.Value Is DBNull.Value Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10010, Decimal)).Replace("{Control Label}", uccTo.Tag), "", CType(uccTo.Tag, String))
                ElseIf uccTo.Value IsNot DBNull.Value Then
                    If mCheckToDateGreaterThanToday Then
                        If uccTo.Value > Date.Today Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10096, Decimal)).Replace("{Control Label}", "To Date"), "", CType(uccTo.Tag, String))
                        Else
                            ValidToDateGreaterThanToday = True
                        End If
                    Else
                        If uccTo.Value < Date.Today Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10126, Decimal)), "", CType(uccTo.Tag, String))
                        End If
                    End If
                End If
                ' When both dates passed the not-after-today check, From must not be later than
                ' To. Date.Compare returns a positive value exactly when From is later.
                If ValidFromDateGreaterThanToday And ValidToDateGreaterThanToday Then
                    If Date.Compare(CDate(uccFrom.Value), CDate(uccTo.Value)) > 0 Then
                        mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10269, Decimal)).Replace("{Control Label}", lblFrom.Text), "", CType(uccTo.Tag, String)))
                    End If
                ElseIf uccTo.Value IsNot DBNull.Value And uccFrom.Value IsNot DBNull.Value Then
                    ' Otherwise, when both dates are present and both controls are enabled, the
                    ' same order is enforced with a different message. For example, a From date
                    ' one day after the To date adds a rule.
                    If uccFrom.Enabled And uccTo.Enabled Then
                        If uccFrom.Value > uccTo.Value Then
                            mBrokenRules.Add(Rule.LevelTypeEnum.Business, mResourceManager.GetString(CType(10012, Decimal)), "", CType(uccTo.Tag, String))
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' An unexpected error while checking becomes a rule itself, so it still surfaces
            ' through the FormVerificationException below.
            mBrokenRules.Add(Rule.LevelTypeEnum.Business, ex.Message, "", "")
        Finally
            ' Throwing from Finally replaces normal completion whenever any rule exists, including
            ' one added by the Catch above.
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Packs four named parameters, builds a CivilMoneyPenaltiesReportDefinition over CMPListItems,
    ''' and routes it to the printer, a file or the viewer according to ReportDestination. Errors
    ''' are shown through HandleException rather than rethrown, and the list is released in Finally
    ''' on both paths.
    ''' </summary>
    Private Sub GenerateCivilMoneyPenaltiesReport()

        Dim rptStartDate As Date
        Dim rptEndDate As Date

        ' Declared empty with upper bound -1, then resized below to four slots.
        Dim paramFields(-1) As WIC.Reporting.ReportParameter
        Dim rdef As IReportDefinition

        Dim rParam As New WIC.Reporting.ReportParameter

        Try
            ' StartDate and EndDate read the controls, so a blank control yields Date.MinValue
            ' here.
            rptStartDate = StartDate
            rptEndDate = EndDate

            ' ReDim with upper bound 3 gives indices 0 to 3, one for each parameter below.
            ReDim paramFields(3)
            paramFields(0) = New WIC.Reporting.ReportParameter()
            paramFields(0).Name = "USERNAME"
            paramFields(0).Value = mStaffMemberName

            paramFields(1) = New WIC.Reporting.ReportParameter()
            paramFields(1).Name = "RPTHEADING"
            paramFields(1).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            paramFields(2) = New WIC.Reporting.ReportParameter()
            paramFields(2).Name = "RPTNAME"
            paramFields(2).Value = "Vendor Civil Money Penalties Report"

            paramFields(3) = New WIC.Reporting.ReportParameter()
            paramFields(3).Name = "DATERANGE"
            ' Both dates are joined by a spaced hyphen, giving text in the form MM/dd/yyyy -
            ' MM/dd/yyyy.
            paramFields(3).Value = rptStartDate.ToString("MM/dd/yyyy") & " - " & rptEndDate.ToString("MM/dd/yyyy")

            ' ReportDestination is read afresh from the radio buttons in each test. Printer and
            ' viewer output are landscape; file output takes its format from OutputFileFormat.
            If ReportDestination = OutputDestination.Printer Then
                rdef = New CivilMoneyPenaltiesReportDefinition(CMPListItems, paramFields)
                ReportManager.SendReportToPrinter(rdef, PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.Default)
            ElseIf ReportDestination = OutputDestination.File Then
                rdef = New CivilMoneyPenaltiesReportDefinition(CMPListItems, paramFields)
                ReportManager.SendReportToFile(rdef, OutputFileFormat, Nothing)
            ElseIf ReportDestination = OutputDestination.Viewer Then
                rdef = New CivilMoneyPenaltiesReportDefinition(CMPListItems, paramFields)
                ReportManager.SendReportToViewer(rdef, PrinterType.Report, 1, PaperOrientation.Landscape, False)
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' Release report parameter references
            rParam = Nothing

            ' Release report data
            If (Not CMPListItems Is Nothing) Then
                mCMPListItems = Nothing
            End If


        End Try


    End Sub

    ''' <summary>
    ''' Builds a landscape worksheet by hand through Excel automation: three header rows, a column
    ''' header row, one line per penalty on every second row, a totals row and an end marker. The
    ''' finished sheet is saved to a path chosen in a save dialog. Cancelling returns before any
    ''' workbook is created, but Finally still quits the Excel instance started by the declaration
    ''' and releases mCMPListItems.
    ''' </summary>
    Public Sub SaveExcelOutput(ByVal RptHeading As String, ByVal UserName As String)
        Dim xlApp As New Microsoft.Office.Interop.Excel.Application
        Dim wb As Microsoft.Office.Interop.Excel.Workbook
        Dim ws As Microsoft.Office.Interop.Excel.Worksheet
        Dim cellRng As Microsoft.Office.Interop.Excel.Range
        Dim filePath As String
        ' i is the current worksheet row and advances as each block is written.
        Dim i As Integer = 1
        Dim endIndex As Integer = 0
        Dim endCol As Integer = 0
        Dim pageIndex As Short = 1
        Dim range1 As String = "A1"
        Dim range2 As String = ""
        Dim totalPenaltyAssessed As Decimal = 0.0
        Dim totalAmtRescCollected As Decimal = 0.0
        Dim totalUnpaidBalance As Decimal = 0.0
        Try
            Dim xlOutputSettings As IFileOutputSettings = New ExcelOutputSettings()
            If xlOutputSettings.ShowSaveDialog() = DialogResult.OK Then
                filePath = xlOutputSettings.DestinationPath
            Else
                Exit Sub 'User clicks CANCEL, so no save. Just return.
            End If

            ' CheckPath throws when the folder part is missing or does not exist. An existing file
            ' is deleted beforehand so that SaveAs does not find it in place.
            Call CheckPath(filePath)
            If (IO.File.Exists(filePath)) Then
                IO.File.Delete(filePath)
            End If

            xlApp.Visible = False
            wb = xlApp.Workbooks.Add

            ws = wb.ActiveSheet
            With ws
                ' The sheet is named after the date range, with the characters Excel forbids
                ' removed by ConvertWorksheetName.
                .Name = ConvertWorksheetName(StartDate.ToString("MM/dd/yyyy") & " - " & EndDate.ToString("MM/dd/yyyy"))
                .PageSetup.Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape

                ' **** We want done the columns to be set to a Text data format (this solution specific to
                ' BPDS code base). This way, numeric values such as participant ID and other id numbers
                ' can be easily displayed - keeping any leading zeroes.
                .Columns("A:A").NumberFormat = "@"
                .Columns("B:B").NumberFormat = "@"
                ' Columns H and M hold dates, and K, L and N hold currency; the ;@ section shows
                ' text values as typed.
                .Columns("H:H").NumberFormat = "mm/dd/yyyy;@"
                .Columns("M:M").NumberFormat = "mm/dd/yyyy;@"
                .Columns("K:K").NumberFormat = "$#,##0.00;@"
                .Columns("L:L").NumberFormat = "$#,##0.00;@"
                .Columns("N:N").NumberFormat = "$#,##0.00;@"

                '** Auto fit all cells on the worksheet
                .Columns("A:N").AutoFit()

            End With

            ' Row 1 holds the report code, the heading and the run date.
            ' FormatExcelReportHeaderFooterRow merges A:B, M:N and the span C to L on each header
            ' row.
            range1 = "A" & CStr(i)
            ws.Cells(i, 1).Value = "VND075"
            ws.Cells(i, 3).Value = RptHeading
            ws.Cells(i, 13).Value = "Run Date: " & Date.Now.Date.ToString("MM/dd/yyyy")
            FormatExcelReportHeaderFooterRow(ws, i, True, "C, L")
            i = i + 1

            ws.Cells(i, 1).Value = UCase(UserName)
            ws.Cells(i, 3).Value = "Vendor Civil Money Penalties Report"
            ws.Cells(i, 13).Value = "Run Time: " & Format(Now(), "T")
            FormatExcelReportHeaderFooterRow(ws, i, True, "C, L")
            i = i + 1
            endIndex = i

            ws.Cells(i, 1).Value = ""
            ws.Cells(i, 3).Value = StartDate.ToString("MM/dd/yyyy") & " - " & EndDate.ToString("MM/dd/yyyy")

            range2 = "N" & CStr(i)
            FormatExcelReportHeaderFooterRow(ws, i, True, "C, L")
            ' range1 still holds A1 here, so a thin outline is drawn around rows 1 to 3 across
            ' A:N.
            DrawBordersForExcelCells(ws, range1, range2, 0, XlLineStyle.xlContinuous, XlBorderWeight.xlThin)

            ' One blank row is left, so the column headers land on row 5.
            i = i + 2
            range1 = "A" & CStr(i)
            ws.Cells(i, 1).Value = "Stamp" & vbCrLf & "Number"
            ws.Cells(i, 2).Value = "Vendor" & vbCrLf & "ID"
            ws.Cells(i, 3).Value = "Vendor Name"
            ws.Cells(i, 4).Value = "Address"
            ws.Cells(i, 5).Value = "City"
            ws.Cells(i, 6).Value = "ST"
            ws.Cells(i, 7).Value = "ZIP"

            ws.Cells(i, 8).Value = "CMP Date"
            ws.Cells(i, 9).Value = "Initiated By"
            ws.Cells(i, 10).Value = "Length" & vbCrLf & "of DQ"
            ws.Cells(i, 11).Value = "Amount" & vbCrLf & "Assessed"
            ws.Cells(i, 12).Value = "Collections" & vbCrLf & "& Rescissions"
            ws.Cells(i, 13).Value = "Last Pmt" & vbCrLf & "Received"
            ws.Cells(i, 14).Value = "Balance" & vbCrLf & "Remaining"

            With ws.Range("A" & CStr(i), "N" & CStr(i))
                .Font.Bold = True
                .Font.Size = "10"
                .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            End With
            range2 = "N" & CStr(i)
            DrawBordersForExcelCells(ws, range1, range2, 0, XlLineStyle.xlContinuous, XlBorderWeight.xlThin)

            i = i + 1
            With ws
                .Rows(i).Select()
                ' Freezing at row 6 keeps rows 1 to 5 visible while scrolling through the data.
                .Application.ActiveWindow.FreezePanes = True
            End With

            ' With no records, the data block is skipped but i still advances by two, so the
            ' all-zero totals land on row 8.
            If mCMPListItems.Count > 0 Then
                Dim col As CivilMoneyPenaltyListItem
                Dim vo As CivilMoneyPenaltyListItem
                range1 = "A" & CStr(i)

                For Each col In mCMPListItems
                    vo = col
                    endCol = i
                    ' PadLeft adds leading spaces that Trim removes at once, so each cell gets the
                    ' field's trimmed text and the widths do not change its length. For example, "
                    ' 12" padded to 7 and trimmed gives "12".
                    ws.Cells(endCol, 1).Value = vo.StampNumber.PadLeft(7).Trim
                    ws.Cells(endCol, 2).Value = vo.VendorID.PadLeft(6).Trim
                    ws.Cells(endCol, 3).Value = vo.TradeName.PadLeft(50).Trim
                    ws.Cells(endCol, 4).Value = vo.PhysicalAddress1.PadLeft(50).Trim & vo.PhysicalAddress2.PadLeft(50).Trim
                    ws.Cells(endCol, 5).Value = vo.PhysicalCity.PadLeft(30).Trim
                    ws.Cells(endCol, 6).Value = vo.PhysicalStateCd.PadLeft(50).Trim
                    Dim ZipInfo As String = String.Empty
                    ' Five or fewer characters are kept as they are. Nine characters become
                    ' 12345-6789 form unless the last four are 0000, in which case the nine digits
                    ' stay unsplit, as in 123450000. Lengths 6 to 8 leave the cell empty. Each
                    ' kept value gets a leading space.
                    If vo.PhysicalZipCode.PadLeft(9).Trim <> "" Then
                        If vo.PhysicalZipCode.PadLeft(9).Trim.Length <= 5 Then
                            ZipInfo = " " & vo.PhysicalZipCode.PadLeft(9).Trim
                        ElseIf vo.PhysicalZipCode.PadLeft(9).Trim.Length = 9 Then
                            If vo.PhysicalZipCode.PadLeft(9).Trim.Substring(5, 4) = "0000" Then
                                ZipInfo = " " & vo.PhysicalZipCode.PadLeft(9).Trim
                            Else
                                ZipInfo = " " & vo.PhysicalZipCode.PadLeft(9).Trim.Substring(0, 5) & "-" & vo.PhysicalZipCode.PadLeft(9).Trim.Substring(5, 4)
                            End If
                        End If
                    End If
                    ws.Cells(endCol, 7).Value = ZipInfo

                    ' FormatMINDate blanks an unset date (Date.MinValue) rather than showing the
                    ' minimum year.
                    ws.Cells(endCol, 8).Value = FormatMINDate(vo.PenaltyDate)
                    ws.Cells(endCol, 9).Value = vo.StaffMember.PadLeft(20).Trim
                    ' For example, a DisqDays value of 30 gives "30 Days".
                    ws.Cells(endCol, 10).Value = CStr(vo.DisqDays).Trim & " Days"

                    ' Amount cells receive text already formatted as currency, while the running
                    ' totals add the Decimal values. For example, 150.5 shows as $150.50.
                    ws.Cells(endCol, 11).Value = vo.PenaltyAssessed.ToString("$#,##0.00")
                    totalPenaltyAssessed = totalPenaltyAssessed + vo.PenaltyAssessed

                    ws.Cells(endCol, 12).Value = vo.AmountRescinedCollected.ToString("$#,##0.00")
                    totalAmtRescCollected = totalAmtRescCollected + vo.AmountRescinedCollected

                    ws.Cells(endCol, 13).Value = FormatMINDate(vo.DateReceived)
                    ws.Cells(endCol, 14).Value = vo.UnPaidBalance.ToString("$#,##0.00")
                    totalUnpaidBalance = totalUnpaidBalance + vo.UnPaidBalance

                    ' Alignment is set for each data row: A:B left, C centred and D:N right.
                    ws.Range("A" & CStr(i), "B" & CStr(i)).HorizontalAlignment = XlHAlign.xlHAlignLeft
                    ws.Range("C" & CStr(i), "C" & CStr(i)).HorizontalAlignment = XlHAlign.xlHAlignCenter
                    ws.Range("D" & CStr(i), "N" & CStr(i)).HorizontalAlignment = XlHAlign.xlHAlignRight

                    vo = Nothing
                    ' Stepping by two leaves a blank row between records, so N records occupy rows
                    ' 6 to 4+2N and the totals go to row 6+2N.
                    i = i + 2
                Next col
            Else
                i = i + 2
            End If

            ws.Cells(i, 9).Value = "Total for All Vendors:"
            ws.Cells(i, 11).Value = totalPenaltyAssessed.ToString("$#,##0.00")
            ws.Cells(i, 12).Value = totalAmtRescCollected.ToString("$#,##0.00")
            ws.Cells(i, 14).Value = totalUnpaidBalance.ToString("$#,##0.00")

            cellRng = ws.Range("I" & CStr(i), "J" & CStr(i))
            cellRng.MergeCells = True
            cellRng.HorizontalAlignment = XlHAlign.xlHAlignCenter

            DrawBordersForExcelCells(ws, "K" & CStr(i), "N" & CStr(i), XlBordersIndex.xlEdgeTop, XlLineStyle.xlContinuous, XlBorderWeight.xlThick)

            ' Five rows in all separate the totals from the end marker; for example, totals on row
            ' 8 put the marker on row 13.
            i = i + 2
            i = i + 3
            ws.Cells(i, 1).Value = "*** End of Listing ***"

            FormatExcelReportHeaderFooterRow(ws, i, True, "A, N")

            range2 = "N" & CStr(i)
            ' range1 is A6 when records exist and A5 otherwise, so the outline spans from the
            ' first data row or the header row down to the end marker.
            DrawBordersForExcelCells(ws, range1, range2, 0, XlLineStyle.xlContinuous, XlBorderWeight.xlThin)

            'Remove the unnecessary sheets from the file
            For Each wsheet As Microsoft.Office.Interop.Excel.Worksheet In wb.Sheets
                ' Workbooks.Add can create several default sheets; every sheet except the one
                ' named above is deleted.
                If wsheet.Name <> ws.Name Then
                    wsheet.Delete()
                End If
            Next

            ' Format some of the worksheets
            With ws
                ' Auto fit all cells on the worksheet
                .Columns.AutoFit()

                ' Set all cells to have top alignment
                .Columns("A:N").VerticalAlignment = XlVAlign.xlVAlignTop
                ' After the overall AutoFit, L and M get fixed widths. Wrapping lets the two-line
                ' headers built with vbCrLf show both lines.
                .Columns("L:L").ColumnWidth = 10.5
                .Columns("M:M").ColumnWidth = 10
                .Range("A:N").WrapText() = True

            End With

            ws.SaveAs(filePath)
        Catch ex As Exception
            Throw ex
        Finally
            cellRng = Nothing
            ws = Nothing
            wb = Nothing
            ' Quit runs on every exit, including the cancel path and errors. The list is then
            ' released, as in GenerateCivilMoneyPenaltiesReport.
            If Not xlApp Is Nothing Then
                xlApp.Quit()
            End If
            xlApp = Nothing
            If (Not CMPListItems Is Nothing) Then
                mCMPListItems = Nothing
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Strips each of : \ / ? * [ ] from the name. The list is split on commas, so a comma itself
    ''' is never removed. A range in MM/dd/yyyy - MM/dd/yyyy form becomes MMddyyyy - MMddyyyy, which
    ''' is 19 characters and within Excel's 31-character sheet name limit.
    ''' </summary>
    Private Function ConvertWorksheetName(ByVal name As String) As String
        Dim invalidChars() As String
        Dim i As Integer
        Dim tmpName As String

        Try
            tmpName = name
            ' Eval. string apply .Replace with every invalid character
            invalidChars = ":,\,/,?,*,[,]".Split(",")
            For i = 0 To invalidChars.Length - 1
                tmpName = tmpName.Replace(invalidChars(i), "")
            Next

            ConvertWorksheetName = tmpName

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Bolds and vertically centres A:N on the given row, merges A:B left-aligned and M:N
    ''' right-aligned, and, when bMerge is True, merges and centres the extra span named by
    ''' mergeCells. mergeCells must hold two column letters separated by a comma, as in "C, L"; only
    ''' the first two parts are used.
    ''' </summary>
    Private Sub FormatExcelReportHeaderFooterRow(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal currentRowIndex As Integer, _
                                  Optional ByVal bMerge As Boolean = False, Optional ByVal mergeCells As String = "")
        Dim cellRng As Microsoft.Office.Interop.Excel.Range
        Dim cellArray() As String

        Try
            cellRng = worksheet.Range("A" & CStr(currentRowIndex), "N" & CStr(currentRowIndex))
            cellRng.Font.Bold = True
            cellRng.VerticalAlignment = XlVAlign.xlVAlignCenter

            cellRng = worksheet.Range("A" & CStr(currentRowIndex), "B" & CStr(currentRowIndex))
            cellRng.MergeCells = True
            cellRng.HorizontalAlignment = XlHAlign.xlHAlignLeft

            cellRng = worksheet.Range("M" & CStr(currentRowIndex), "N" & CStr(currentRowIndex))
            cellRng.MergeCells = True
            cellRng.HorizontalAlignment = XlHAlign.xlHAlignRight

            If bMerge Then
                cellArray = mergeCells.Split(",")
                cellRng = worksheet.Range(cellArray(0) & CStr(currentRowIndex), cellArray(1) & CStr(currentRowIndex))
                cellRng.MergeCells = True
                cellRng.HorizontalAlignment = XlHAlign.xlHAlignCenter
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' A bordersIndex of 0 draws an outline around the whole range in automatic colour. Any other
    ''' value sets the style and weight of that one edge only, as the totals row does with
    ''' xlEdgeTop.
    ''' </summary>
    Private Sub DrawBordersForExcelCells(ByVal worksheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal range1 As String, ByVal range2 As String, _
                                       ByVal bordersIndex As Microsoft.Office.Interop.Excel.XlBordersIndex, _
                                       Optional ByVal lineStyle As Microsoft.Office.Interop.Excel.XlLineStyle = Nothing, _
                                       Optional ByVal borderWeight As Microsoft.Office.Interop.Excel.XlBorderWeight = Nothing)
        Dim cellRng As Microsoft.Office.Interop.Excel.Range

        Try
            cellRng = worksheet.Range(range1, range2)
            Select Case bordersIndex
                Case 0
                    cellRng.BorderAround(lineStyle, borderWeight, Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic)
                Case Else
                    cellRng.Borders.Item(bordersIndex).LineStyle = lineStyle
                    cellRng.Borders(bordersIndex).Weight = borderWeight
            End Select

        Catch ex As Exception
            Throw ex
        Finally
            cellRng = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Joins the name, address, city line and phone into one string with a CRLF between each,
    ''' giving four lines.
    ''' </summary>
    Private Function FormatNameAddPhone(ByVal name As String, ByVal address As String, ByVal cityStZip As String, ByVal phone As String) As String
        Dim sb As New StringBuilder()
        Try
            'Here, string.Append() is faster than string & string AND string.Append() is just same as string.Concat()
            sb.Append(name)
            sb.Append(vbCrLf)
            sb.Append(address)
            sb.Append(vbCrLf)
            sb.Append(cityStZip)
            sb.Append(vbCrLf)
            sb.Append(phone)

            Return sb.ToString
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Takes the text before the last directory separator as the folder and throws
    ''' DirectoryNotFoundException when there is no separator or the folder is missing. For example,
    ''' Reports\cmp.xls checks Reports, while cmp.xls alone is rejected as an invalid path.
    ''' </summary>
    Private Sub CheckPath(ByVal filePath As String)
        Dim dirPath As String
        Dim fileNameStartAt As Integer

        fileNameStartAt = filePath.LastIndexOf(IO.Path.DirectorySeparatorChar)
        If fileNameStartAt <> -1 Then
            dirPath = filePath.Substring(0, filePath.LastIndexOf(IO.Path.DirectorySeparatorChar))
            If Not IO.Directory.Exists(dirPath) Then
                Throw New IO.DirectoryNotFoundException("Directory Not Found; " & dirPath)
            End If
        Else
            Throw New IO.DirectoryNotFoundException("Invalid Path; " & filePath)
        End If
    End Sub

    ''' <summary>
    ''' Puts a manual page break on the row after currentRowIndex, outlines range1 to range2, and
    ''' returns the cell where the next bordered block starts. For a currentRowIndex of 40, the
    ''' break is on row 41 and the result is A41.
    ''' </summary>
    Private Function AddPageBreak(ByVal activesheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal currentRowIndex As Integer, _
                                  ByVal range1 As String, ByVal range2 As String) As String
        Dim cellRng As Microsoft.Office.Interop.Excel.Range

        Try
            cellRng = activesheet.Cells(currentRowIndex + 1, 1)
            cellRng.EntireRow.PageBreak = XlPageBreak.xlPageBreakManual
            DrawBordersForExcelCells(activesheet, range1, range2, 0, XlLineStyle.xlContinuous, XlBorderWeight.xlThin)

            Return "A" & CStr(currentRowIndex + 1)

        Catch ex As Exception

            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Only the exact text 01/01/0001 is blanked; the same date written in any other pattern is
    ''' returned unchanged.
    ''' </summary>
    Private Function FormatNULLDate(ByVal dt As String) As String
        Try
            If dt = "01/01/0001" Then
                Return ""
            Else : Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Converts the text to Date first, so it blanks Date.MinValue in whatever pattern the current
    ''' culture parses. Text that cannot be converted raises InvalidCastException, which is
    ''' rethrown.
    ''' </summary>
    Private Function FormatMINDate(ByVal dt As String) As String
        Try
            If CType(dt, Date) = Date.MinValue Then
                Return ""
            Else : Return dt
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region


End Class
