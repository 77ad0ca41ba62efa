' Produces three financial reports from a partial form class: bank reconciliation control,
' overpriced checks, and year-to-date participation and outlays. Each method shows a modal dialog,
' and if the user confirms it fills a typed dataset. The first two get that data as XML from the
' food instrument service, and the third runs a stored procedure. Each then builds an array of
' named ReportParameter values and sends the dataset to the viewer, printer, PDF file or Excel.
' Every method disposes its dialog and resets the cursor in Finally, and passes any exception to
' HandleException with the form's caption.
#Region " Imports "

Imports WIC.BusinessLayer.CommonBusinessLogic.WicBusinessLogic
Imports System.IO
Imports WIC.Shared.Exceptions

Imports WIC.WicSessionState
Imports WIC.Security
Imports WIC.Windows.Common.FilePrintExportManager
Imports WIC.ServiceAgents
Imports WIC.FinancialManagement
Imports WIC.CaseloadMgmt.WicBusinessLogic
Imports WIC.LocalCache
Imports WIC.FoodInstruments.WicBusinessLogic
Imports WIC.Windows.Reporting
Imports WIC.Common
Imports WIC.Common.WicString
Imports WIC.ServiceAgentDatasetHelper
Imports WIC.Security.WicBusinessLogic
Imports WIC.Reporting
Imports WIC.Breastfeeding.WicBusinessLogic
Imports WIC.Breastfeeding
Imports WIC.Common.BusinessRules
Imports WIC.Windows.Common

Imports WIC.Inventory
Imports WIC.ServiceAgents.ServiceAgentCommon
Imports WIC.AgencyOutreach.WicBusinessLogic
Imports WIC.ServiceAgents.WicSystemService
Imports WIC.Common.DateManagement

Imports WIC.Windows.Calendar.ADNCalendarSource
Imports WIC.Windows.Calendar.CalendarControls
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Security
Imports WIC.Windows.BaseForms
Imports WIC.Security.Constants
Imports WIC.Windows.FoodInstruments

#End Region

Partial Public Class frmStateOfficeReportList
   Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "

   ' Bank Reconciliation Control Report

   ' Overpriced Checks Report

   ' Year To Date Participation Report

#End Region

   ''' <summary>
   ''' Shows the date-range dialog with the reconciliation radio options, loads the data for the
   ''' chosen range and mode, and routes the report to the chosen destination.
   ''' </summary>
   Private Sub GenerateBankReconciliationControlReport()

      Dim ReportDialog As New frmReportDialogWithDateRangeAndRadioButtons
      Dim result As String = String.Empty
      Dim monthly As Boolean
      Dim rptStartDate As Date
      Dim rptEndDate As Date
      Dim ext As String

      Try
         ReportDialog.Text = BankReconciliationControlReportSubItemText1
         ReportDialog.ReportType = frmReportDialogWithDateRangeAndRadioButtons.ReportTypes.BankReconciliationControl
         ' Cancelling skips all work, but Finally still disposes the dialog.
         If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            'Based on selection, populate rptStartDate, rptEndDate, monthly
            rptStartDate = Date.Today
            rptEndDate = Date.Today
            monthly = False
            ext = ""
            ' The control text is converted implicitly to Date, which replaces the Today defaults.
            ' Text that cannot convert throws, and the outer Catch reports it.
            rptStartDate = ReportDialog.uccFrom.Text
            rptEndDate = ReportDialog.uccTo.Text
            ' Maps the radio choice to a label and the monthly flag: Daily gives "Daily"/False,
            ' Monthly Summary gives "Summary"/True, Monthly Detail gives "Details"/False. If none
            ' is checked, ext stays "" and monthly stays False.
            If ReportDialog.radDaily.Checked Then
               ext = "Daily"
               monthly = False
            ElseIf ReportDialog.radMonthlySummary.Checked Then
               ext = "Summary"
               monthly = True
            ElseIf ReportDialog.radMonthlyDetail.Checked Then
               ext = "Details"
               monthly = False
            End If
            ' The service returns the dataset as an XML string. Only the summary mode sends
            ' monthly = True.
            result = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().LoadBankReconciliationControl(rptStartDate, rptEndDate, monthly)

            Dim dtl As New DataSetTranslator
            ' The string is passed to CheckForException before it is parsed, so anything it throws
            ' reaches the outer Catch before ReadXml runs.
            dtl.CheckForException(result)

            Dim strdr As New StringReader(result)

            Dim ds As New WIC.FoodInstruments.dsBankReconciliationControl

            ds.ReadXml(strdr)

            Dim rp As New ReportParameter
            ' The .rpt file is resolved one folder above the application base directory, in a
            ' Reports folder.
            Dim reportpath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" + "BankReconciliationControl.rpt"
            ' Declares four slots, 0 through 3, which are filled below in that order.
            Dim param(3) As ReportParameter

            param(0) = New ReportParameter
            param(0).Name = "parReportHeading"
            param(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            param(1) = New ReportParameter
            param(1).Name = "parPeriod"
            ' In daily mode, equal start and end dates give a single "MM/dd/yyyy" date, and a
            ' range gives "start - end". A start in the same month and year as the end still
            ' prints both dates.
            If ext = "Daily" Then
               param(1).Value = rptStartDate.ToString("MM/dd/yyyy")
               If rptStartDate <> rptEndDate Then
                  param(1).Value = param(1).Value & " - " & rptEndDate.ToString("MM/dd/yyyy")
               End If
            Else
               ' Summary and Details show only the start date's month, formatted as "Month of
               ' <full month name> <four-digit year>". The end date is ignored here.
               param(1).Value = "Month of " & rptStartDate.ToString("MMMM") & " " & rptStartDate.Year.ToString("0000")
            End If

            param(2) = New ReportParameter
            param(2).Name = "parUserName"
            param(2).Value = mUserName

            param(3) = New ReportParameter
            param(3).Name = "parRptType"
            param(3).Value = ext

            ' This dialog's destination control has no Excel case. The viewer opens in landscape,
            ' while the printer uses portrait with vertical duplex.
            Select Case ReportDialog.CtlReportDestination1.OutputDestination
               Case WIC.Reporting.OutputDestination.Screen
                  ReportManager.SendReportToViewer(ds, param, reportpath, WIC.Shared.Settings.PrinterType.Report, BankReconciliationControlReportText, 1, PaperOrientation.Landscape, False)
               Case WIC.Reporting.OutputDestination.Printer
                  ReportManager.SendReportToPrinter(ds, param, reportpath, WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.VerticalDuplex)
               Case WIC.Reporting.OutputDestination.File
                  ReportManager.SendReportToFile(ds, param, reportpath, OutputFileFormat.PDF, "")
            End Select
         End If
      Catch ex As Exception
         ' Catches all failures, including service, XML, conversion and report-output errors.
         HandleException(ex, Me.Text)
      Finally
         ' Runs on every path, including cancel and exceptions.
         ReportDialog.Dispose()
         Me.Cursor = Cursors.Default

      End Try
   End Sub

   ''' <summary>
   ''' Shows the date-range dialog for overpriced checks, loads the checks paid in that range, and
   ''' sends them to Excel or to a Crystal-style report destination.
   ''' </summary>
   Private Sub GenerateOverpricedChecksReport()
      Dim ReportDialog As New frmReportDialogWithDateRangeAndRadioButtons
      Dim result As String = String.Empty
      Dim rptStartDate As Date
      Dim rptEndDate As Date

      Try
         ReportDialog.Text = OverpricedChecksReportText
         ReportDialog.ReportType = frmReportDialogWithDateRangeAndRadioButtons.ReportTypes.OverpricedChecks
         If ReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            'Based on selection, populate rptStartDate and rptEndDate
            rptStartDate = Date.Today
            rptEndDate = Date.Today
            ' Same implicit text-to-Date conversion as the reconciliation report. Bad text throws
            ' into the outer Catch.
            rptStartDate = ReportDialog.uccFrom.Text
            rptEndDate = ReportDialog.uccTo.Text

            ' The service returns XML for the range, and it is checked and read into the typed
            ' dataset as above.
            result = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().GetOverpricedChecks(rptStartDate, rptEndDate)

            Dim dtl As New DataSetTranslator
            dtl.CheckForException(result)

            Dim strdr As New StringReader(result)

            Dim ds As New WIC.FoodInstruments.dsOverpricedChecks

            ds.ReadXml(strdr)

            ' Excel output builds a worksheet directly from the dataset. Every other destination
            ' uses the .rpt path in the Else branch.
            If ReportDialog.CtlReportDestinationWithExcel1.OutputDestination = WIC.Reporting.OutputDestination.Excel Then
               'sends report to Excel
               Dim ExportToExcelControl As ExportToExcel = New ExportToExcel()

               'Link to the Report and Load
               Dim rptPath As String = AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\" & "OverpricedChecks.xls"

               '
               ' Set the report parameters
               '
               Dim wicApp As WIC.Shared.Security.AuthenticationManager = New WIC.Shared.Security.AuthenticationManager()
               Dim profile As UserProfile = New UserProfile()
               Dim staffName As String = String.Empty

               '
               ' Set up the Column Data Format Mapping and the Worksheet Column Header Values
               '
               Dim arlHdr As ArrayList = New ArrayList()
               Dim arlFmt As ArrayList = New ArrayList()

               Try
                  ' Header texts are added in worksheet column order A through I. The trailing
                  ' comments record the column each header lands in.
                  arlHdr.Add("Vendor ID")                                             ' A:A
                  arlHdr.Add("Check #")                                             ' B:B
                  arlHdr.Add("Household ID")                                             ' C:C
                  arlHdr.Add("State WIC ID")                                             ' D:D
                  arlHdr.Add("Agency ID")                                             ' E:E
                  arlHdr.Add("Clinic ID")                                             ' F:F
                  arlHdr.Add("Paid Date")                                             ' G:G
                  arlHdr.Add("Paid Amt")                                             ' H:H
                  arlHdr.Add("Food Type")                                             ' I:I

                  ' Each entry pairs a column range with the Excel number format "@", which marks
                  ' the column as text. Text formatting keeps ID values as typed, for example
                  ' leading zeros.
                  arlFmt.Add("A:A,@")                                             ' Vendor Id
                  arlFmt.Add("B:B,@")                                             ' Check #
                  arlFmt.Add("D:D,@")                                             ' State Wic Id
                  arlFmt.Add("E:E,@")                                             ' Agency Id
                  arlFmt.Add("C:C,@")                                             ' Household #
                  arlFmt.Add("F:F,@")                                             ' Clinic Id
                  arlFmt.Add("G:G,@")                                             ' Paid Date
                  arlFmt.Add("H:H,@")                                             ' Paid Amt
                  arlFmt.Add("I:I,@")                                             ' Food Type


                  ' The staff name printed on the sheet comes from the profile of the currently
                  ' authenticated user.
                  profile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(wicApp.CurrentUser.UserId)
                  staffName = profile.FullName

                  ' These properties are set and then passed back as explicit arguments to
                  ' SaveAsExcel.
                  ExportToExcelControl.Reportname = "Overpriced Checks"
                  ExportToExcelControl.StaffMemberName = staffName
                  ExportToExcelControl.ReportLocation = WIC.LocalCache.BusinessRules.GetReportHeading.ToString()
                  ' Always a full "MM/dd/yyyy - MM/dd/yyyy" range, even when both dates are equal.
                  ExportToExcelControl.DateRange = rptStartDate.ToString("MM/dd/yyyy") & " - " & rptEndDate.ToString("MM/dd/yyyy")
                  ExportToExcelControl.ReportID = "FDI013"

                  ' execute the SaveAsExcel method
                  ExportToExcelControl.SaveAsExcel(ds, ExportToExcelControl.Reportname, ExportToExcelControl.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, arlHdr, ExportToExcelControl.ReportLocation, ExportToExcelControl.StaffMemberName, arlFmt, ExportToExcelControl.DateRange, "", "")
               Catch ex As Exception
                  Throw ex
               End Try
            Else
               'sends report to other destinations
               Dim rp As New ReportParameter
               Dim reportpath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" + "OverpricedChecks.rpt"
               ' Three slots (0–2). This report has no report-type parameter.
               Dim param(2) As ReportParameter

               param(0) = New ReportParameter
               param(0).Name = "parReportHeading"
               param(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

               param(1) = New ReportParameter
               param(1).Name = "parPeriod"
               param(1).Value = rptStartDate.ToString("MM/dd/yyyy") & " - " & rptEndDate.ToString("MM/dd/yyyy")

               param(2) = New ReportParameter
               param(2).Name = "parUserName"
               param(2).Value = mUserName


               ' Excel was handled above, so only Screen, Printer and File are dispatched here.
               Select Case ReportDialog.CtlReportDestinationWithExcel1.OutputDestination
                  Case WIC.Reporting.OutputDestination.Screen
                     ReportManager.SendReportToViewer(ds, param, reportpath, WIC.Shared.Settings.PrinterType.Report, "Overpriced Checks", 1, PaperOrientation.Landscape, False)
                  Case WIC.Reporting.OutputDestination.Printer
                     ReportManager.SendReportToPrinter(ds, param, reportpath, WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Portrait, DuplexSetting.VerticalDuplex)
                  Case WIC.Reporting.OutputDestination.File
                     ReportManager.SendReportToFile(ds, param, reportpath, OutputFileFormat.PDF, "")
               End Select
            End If
         End If
      Catch ex As Exception
         HandleException(ex, Me.Text)
      Finally
         ReportDialog.Dispose()
         Me.Cursor = Cursors.Default

      End Try
   End Sub

   ''' <summary>
   ''' Shows the grantee/agency/clinic dialog, runs the year-to-date stored procedure for the chosen
   ''' month and scope, and builds 42 report parameters. These include per-month header and status
   ''' labels and close-out flags for the federal year.
   ''' </summary>
   Private Sub GenerateYearToDateParticpationOutlays()

      Dim reportDlg As frmReportDialogWithGranteeAgencyClinic = New frmReportDialogWithGranteeAgencyClinic()
      Dim enumtoStringRptBy As String
      Dim RptParam As New ReportParameter
      Dim reportpath As String = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" + "YearToDateParticipationsOutlays.rpt"

      Try
         ' Points the dialog's help at this report's topic in the help file selected for the
         ' primary executable.
         reportDlg.HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MIS, WIC.Common.HelpIntegration.MainExecutableModeEnum.Primary)
         reportDlg.HelpProvider1.SetHelpKeyword(reportDlg, "Common/Generate_Year-to-date_Participation_and_Outlays_Report.htm")
         reportDlg.Text = YearToDateParticipationOutlayReportSubItemText1

         ' All twelve close-out flags start at "N" before the dialog is shown. The loop below only
         ' ever sets flags to "Y", so this reset gives every month not closed out an "N".
         reportDlg.IsGranteeReport = True
         reportDlg.IsJanCO = "N"
         reportDlg.IsFebCO = "N"
         reportDlg.IsMarCO = "N"
         reportDlg.IsAprCO = "N"
         reportDlg.IsMayCO = "N"
         reportDlg.IsJunCO = "N"
         reportDlg.IsJulCO = "N"
         reportDlg.IsAugCO = "N"
         reportDlg.IsSepCO = "N"
         reportDlg.IsOctCO = "N"
         reportDlg.IsNovCO = "N"
         reportDlg.IsDecCO = "N"

         ' Cancelling skips the query and the output, and Finally still disposes the dialog.
         If (reportDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Dim startDate As String
            Dim endDate As String

            ' Builds a CCYYMM string with a zero-padded month. Month 4 of year 2024 gives
            ' "202404", and month 11 gives "202411".
            If (reportDlg.SelectedMonth > 9) Then
               startDate = reportDlg.SelectedYear.ToString() + reportDlg.SelectedMonth.ToString()
            Else
               startDate = reportDlg.SelectedYear.ToString() + "0" + reportDlg.SelectedMonth.ToString()
            End If

            endDate = reportDlg.Curr_CCYYMM

            ' Caps endDate at the selected month. With Curr_CCYYMM "202406" and startDate
            ' "202404", endDate becomes "202404". If the current month is earlier, it stays as is.
            If Integer.Parse(endDate) > Integer.Parse(startDate) Then
               endDate = startDate
            End If

            Dim ds As New WIC.FinancialManagement.dsYearToDateParticipationOutlays
            Try

               ' Each parameter row is a four-string array in the order name, SQL type (the enum
               ' value converted to a string), size, and value. Size is String.Empty for Bit and
               ' Int.
               Dim paramList As List(Of String())
               Dim param As String()
               paramList = New List(Of String())
               param = New String(3) {}
               ' The procedure's start month is the federal year start from the dialog, not the
               ' user's selected month.
               param(0) = "@startMonthCCYYMM"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.Char
               param(2) = 6
               param(3) = reportDlg.FederalStartCCYM
               paramList.Add(param)
               '
               ' Set up the parameter list
               '
               param = New String(3) {}
               param(0) = "@endMonthCCYYMM"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.Char
               param(2) = 6
               ' The procedure's end month is the month the user selected.
               param(3) = startDate

               paramList.Add(param)
               param = New String(3) {}
               param(0) = "@currentCCYYMM"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.Char
               param(2) = 6
               ' The "current" month is the clamped value from above, so it is never later than
               ' the selected month.
               param(3) = endDate

               paramList.Add(param)
               param = New String(3) {}
               param(0) = "@includeAll"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.Bit
               param(2) = String.Empty
               ' Bit flag from the comparison ReportBY = 3. The Boolean result is stored as its
               ' string form.
               param(3) = (reportDlg.ReportBY = 3)

               paramList.Add(param)
               param = New String(3) {}
               param(0) = "@granteeId"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.Int
               param(2) = String.Empty
               ' An empty grantee id is sent as "0", so the Int parameter always receives a
               ' number.
               param(3) = IIf(reportDlg.GranteeId.Length = 0, "0", reportDlg.GranteeId)

               paramList.Add(param)
               param = New String(3) {}
               param(0) = "@agencyId"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.VarChar
               param(2) = 3
               param(3) = reportDlg.AgencyId

               paramList.Add(param)
               param = New String(3) {}
               param(0) = "@clinicId"
               param(1) = WIC.ServiceAgents.WicSystemService.eSqlDbType.VarChar
               param(2) = 3
               param(3) = reportDlg.ClinicId

               paramList.Add(param)
               ' Fills the typed dataset directly from dbo.GetYtdParticipationAndOutlays using the
               ' parameter rows built above.
               WIC.ServiceAgents.Instance.SystemServicesAgent().GetSprocDataSet(ds, "dbo.GetYtdParticipationAndOutlays", paramList.ToArray, False)
            Catch ex As Exception
               ' Any failure is passed to Rethrow. Anything that escapes reaches the outer Catch
               ' and HandleException.
               WIC.Common.Utilities.Rethrow(ex)

            End Try


            ' Forty-two slots are used. Indexes 0–4 are fixed values, 5–28 are two headers for
            ' each of 12 months, 29 is the close-out count, and 30–41 are the twelve flags.
            Dim param1(41) As ReportParameter

            param1(0) = New ReportParameter
            param1(0).Name = "RPTHEADING"
            param1(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading

            param1(1) = New ReportParameter
            param1(1).Name = "REPORTPERIOD"
            ' For example, SelectedMonth 4 in 2024 gives "Month of April 2024".
            param1(1).Value = "Month of " & MonthName(reportDlg.SelectedMonth) & " " & reportDlg.SelectedYear.ToString()

            param1(2) = New ReportParameter
            param1(2).Name = "ENDOFLISTING"
            param1(2).Value = ""

            param1(3) = New ReportParameter
            param1(3).Name = "USERNAME"
            param1(3).Value = mUserName

            ' REPORTBY carries the name of the dialog's ReportType enum value, not its number.
            enumtoStringRptBy = reportDlg.ReportType.ToString
            param1(4) = New ReportParameter
            param1(4).Name = "REPORTBY"
            param1(4).Value = enumtoStringRptBy

            Dim index As Integer = 5
            Dim noOfCloseOutMonths As Integer = 0
            Dim i As Integer

            ' Walks calendar months 1 through 12 and fills two parameters per month: HD1 (label
            ' and year) and HD2 (status). It also counts close-out months along the way.
            For i = 1 To 12
               param1(index) = New ReportParameter
               param1(index).Name = UCase(MonthName(i, True)) + "HD1"

               ' October through December take the two-digit year from the federal start, and
               ' January through September take that year plus one. With FederalStartCCYM
               ' "202310", October gives "OCT 23" and January gives "JAN 24".
               Dim headindex As String = (IIf(i > 9, Mid(reportDlg.FederalStartCCYM, 3, 2), Mid(reportDlg.FederalStartCCYM, 3, 2) + 1)).ToString().PadLeft(2, "0")
               param1(index).Value = UCase(MonthName(i, True)) + " " + headindex
               index = index + 1
               param1(index) = New ReportParameter
               param1(index).Name = UCase(MonthName(i, True)) + "HD2"

               ' Builds the month's CCYYMM on the same year split. With "202310", i = 10 gives
               ' "202310" and i = 1 gives "202401".
               Dim hdrindex As String = CStr(IIf(i > 9, Strings.Left(reportDlg.FederalStartCCYM, 4), Strings.Left(reportDlg.FederalStartCCYM, 4) + 1) & CStr(i).PadLeft(2, "0"))
               ' Months up to the current month get a status from the four flags below. Each flag
               ' is forced to 0 for any month after ReportCCYM.
               If (hdrindex <= CLng(reportDlg.Curr_CCYYMM)) Then
                  Dim pv1 As Integer
                  Dim pv2 As Integer
                  Dim pv3 As Integer
                  Dim pv4 As Integer

                  ' pv1 is 1 only for a month at or before the close-out month.
                  If CInt(hdrindex) > CInt(reportDlg.CloseOutMothCCYYMM) OrElse CInt(hdrindex) > CInt(reportDlg.ReportCCYM) Then
                     pv1 = 0
                  Else
                     pv1 = 1
                  End If

                  ' pv2 is 1 only for the month that equals PriorMonth30DayCCYYMM.
                  If CInt(hdrindex) <> CInt(reportDlg.PriorMonth30DayCCYYMM) OrElse CInt(hdrindex) > CInt(reportDlg.ReportCCYM) Then
                     pv2 = 0
                  Else
                     pv2 = 1
                  End If

                  ' pv3 is 1 only for the current month itself.
                  If CInt(hdrindex) <> CInt(reportDlg.Curr_CCYYMM) OrElse CInt(hdrindex) > CInt(reportDlg.ReportCCYM) Then
                     pv3 = 0
                  Else
                     pv3 = 1
                  End If

                  If CInt(hdrindex) <= CInt(reportDlg.Curr_CCYYMM) OrElse CInt(hdrindex) > CInt(reportDlg.ReportCCYM) Then
                     pv4 = 0
                  Else
                     pv4 = 1
                  End If

                  ' Labels are checked in priority order C/O, 30DY, ISSD, OPEN. A month that is
                  ' both closed out and current shows "C/O". When no flag is set, the label is
                  ' blank.
                  param1(index).Value = IIf(pv1, "C/O", IIf(pv2, "30DY", IIf(pv3, "ISSD", IIf(pv4, "OPEN", ""))))
               ElseIf CInt(hdrindex) > CInt(reportDlg.Curr_CCYYMM) AndAlso CInt(hdrindex) <= CInt(reportDlg.ReportCCYM) Then
                  ' A month after the current month but not after ReportCCYM is shown as "OPEN".
                  ' All later months get a blank status.
                  param1(index).Value = "OPEN"
               Else
                  param1(index).Value = ""
               End If
               index = index + 1
               ' A month counts as closed out when it is at or before both the close-out month and
               ' ReportCCYM. For each such month, its flag on the dialog is set to "Y".
               If CInt(hdrindex) <= CInt(reportDlg.CloseOutMothCCYYMM) AndAlso CInt(hdrindex) <= CInt(reportDlg.ReportCCYM) Then
                  noOfCloseOutMonths = noOfCloseOutMonths + 1
                  ' Selects the flag by the month digits (positions 5–6) of the CCYYMM string.
                  If Mid(hdrindex, 5, 2) = "01" Then
                     reportDlg.IsJanCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "02" Then
                     reportDlg.IsFebCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "03" Then
                     reportDlg.IsMarCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "04" Then
                     reportDlg.IsAprCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "05" Then
                     reportDlg.IsMayCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "06" Then
                     reportDlg.IsJunCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "07" Then
                     reportDlg.IsJulCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "08" Then
                     reportDlg.IsAugCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "09" Then
                     reportDlg.IsSepCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "10" Then
                     reportDlg.IsOctCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "11" Then
                     reportDlg.IsNovCO = "Y"
                  ElseIf Mid(hdrindex, 5, 2) = "12" Then
                     reportDlg.IsDecCO = "Y"
                  End If
               Else
                  noOfCloseOutMonths = noOfCloseOutMonths + 0
               End If
            Next

            ' Index 29 follows the 24 header slots that start at 5 (5 + 24 = 29).
            param1(29) = New ReportParameter
            param1(29).Name = "NumCloseOutMonths"
            param1(29).Value = noOfCloseOutMonths

            ' The flags are placed in federal-year order, October first through September last, at
            ' indexes 30–41.
            param1(30) = New ReportParameter
            param1(30).Name = "IsOctCO"
            param1(30).Value = reportDlg.IsOctCO

            param1(31) = New ReportParameter
            param1(31).Name = "IsNovCO"
            param1(31).Value = reportDlg.IsNovCO

            param1(32) = New ReportParameter
            param1(32).Name = "IsDecCO"
            param1(32).Value = reportDlg.IsDecCO

            param1(33) = New ReportParameter
            param1(33).Name = "IsJanCO"
            param1(33).Value = reportDlg.IsJanCO

            param1(34) = New ReportParameter
            param1(34).Name = "IsFebCO"
            param1(34).Value = reportDlg.IsFebCO

            param1(35) = New ReportParameter
            param1(35).Name = "IsMarCO"
            param1(35).Value = reportDlg.IsMarCO

            param1(36) = New ReportParameter
            param1(36).Name = "IsAprCO"
            param1(36).Value = reportDlg.IsAprCO

            param1(37) = New ReportParameter
            param1(37).Name = "IsMayCO"
            param1(37).Value = reportDlg.IsMayCO

            param1(38) = New ReportParameter
            param1(38).Name = "IsJunCO"
            param1(38).Value = reportDlg.IsJunCO

            param1(39) = New ReportParameter
            param1(39).Name = "IsJulCO"
            param1(39).Value = reportDlg.IsJulCO

            param1(40) = New ReportParameter
            param1(40).Name = "IsAugCO"
            param1(40).Value = reportDlg.IsAugCO

            param1(41) = New ReportParameter
            param1(41).Name = "IsSepCO"
            param1(41).Value = reportDlg.IsSepCO

            ' Printer output here is landscape, unlike the other two reports. Any destination
            ' other than Printer, File or Screen is written as an Excel file.
            If reportDlg.CtlReportDestination1.OutputDestination = OutputDestination.Printer Then
               ReportManager.SendReportToPrinter(ds, param1, reportpath, WIC.Shared.Settings.PrinterType.Report, 1, PaperOrientation.Landscape, DuplexSetting.VerticalDuplex)
            ElseIf reportDlg.CtlReportDestination1.OutputDestination = OutputDestination.File Then
               ReportManager.SendReportToFile(ds, param1, reportpath, OutputFileFormat.PDF, "")
            ElseIf reportDlg.CtlReportDestination1.OutputDestination = OutputDestination.Screen Then
               ReportManager.SendReportToViewer(ds, param1, reportpath, WIC.Shared.Settings.PrinterType.Report, "Year-to-Date Participation and Outlays", 1, PaperOrientation.Landscape, False)
            Else
               ReportManager.SendReportToFile(ds, param1, reportpath, OutputFileFormat.Excel, "")

            End If

         End If


      Catch ex As Exception
         HandleException(ex, Me.Text)
      Finally
         ' Disposes the dialog and restores the cursor on every path.
         reportDlg.Dispose()
         Me.Cursor = Cursors.Default
      End Try

   End Sub

End Class
