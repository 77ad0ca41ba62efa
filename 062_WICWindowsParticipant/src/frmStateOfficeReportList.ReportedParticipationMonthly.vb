' Builds the reported participation monthly report for the state office. It asks the user for
' month, year, grantee/agency/clinic scope, report type and output through a dialog. It fetches
' the report as XML from the caseload service and loads it into a typed dataset. It then hands the
' dataset to a shared printer, file or viewer routine, or flattens it into a string table that is
' exported to Excel. The dialog is created first and configured before it is shown, and its values
' are read inside the Try so that the Finally disposes it on every path.
Imports WIC.Common.Util
Imports WIC.Windows.Reporting.ReportManager
Imports WIC.ServiceAgents
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Shared.Settings
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Windows.Common.Util

Imports System.Resources

Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ' Used in ReportList() procedure, to identify the maximum index of report type.
    ' - Make sure that this number is greater than the last index in the ReportTypeEnum.

    Private Sub GenerateReportedParticipationMonthly()
        ' The dialog is both the input source and the owner of the chosen values, so it must stay
        ' alive until the last read of its properties near the end of the Try; it is disposed only
        ' in the Finally.
        Dim dlg As New frmReportDialogWithReportByClinic
        Dim rpt As WIC.Reporting.ReportData
        Dim params As WIC.Reporting.ReportParameter = New WIC.Reporting.ReportParameter
        Dim reportParms As WIC.Reporting.ReportParameter()
        ' Empty container that the Translator fills from the service XML; it then supplies the
        ' schema, data, report file name and report parameters used by every output branch.
        rpt = New WIC.Reporting.ReportData

        ' Title and help settings only affect the dialog's presentation and help lookup, not the
        ' data requested.
        dlg.Text = ReportedParticipationMonthlyDialogTitle
        dlg.HelpProvider = "SO\Generate_Reported_Participation_Monthly_Report_SCREEN.htm"
        dlg.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWinApp, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)

        ' These options are set before ShowDialog so they are in place when the dialog opens.
        ' ShowSpreadsheetOption is what makes the Spreadsheet branch below reachable.
        dlg.MonthFrequency = WIC.Common.MonthFrequencyEnum.PCMonth
        dlg.IgnoreAllOption = True
        dlg.LessThanOrEqualPCCurrentYear = True
        dlg.IsGranteeReport = True
        dlg.ShowSpreadsheetOption = True
        dlg.AllowMoreThanOneClinic = True

        ' The outer Try exists for its Finally, which disposes the dialog whether the user
        ' cancels, the service call fails or the export throws.
        Try
            ' Any result other than OK skips all work and falls straight to the Finally.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim dset As WIC.Participant.dsReportedParticipation
                Dim trans As DRALENIA.BPDS.DataAccess.Translator
                Dim sr As IO.StringReader
                Dim xmlText As String

                With dlg
                    trans = New DRALENIA.BPDS.DataAccess.Translator
                    ' Unselected scope levels come back as Nothing and are replaced with empty
                    ' strings, so the service always receives a String for grantee, agency and
                    ' clinic rather than Nothing.
                    If .ClinicId Is Nothing Then
                        .ClinicId = ""
                    End If
                    If .AgencyId Is Nothing Then
                        .AgencyId = ""
                    End If
                    If .GranteeId Is Nothing Then
                        .GranteeId = ""
                    End If
                    ' Returns the whole report as XML text. The arguments are the selected month
                    ' value, year, the three scope IDs, the report type, the literal 2 and the
                    ' client invocation type.
                    xmlText = ServiceInstance.CaseLoadServices.GenerateHighRiskOutReach(dlg.cboMonth.SelectedValue,
                                                                                        dlg.nudYear.Value,
                                                                                        dlg.GranteeId,
                                                                                        dlg.AgencyId,
                                                                                        dlg.ClinicId,
                                                                                        dlg.ReportType,
                                                                                        2,
                                                                                        WIC.Common.InvokedFromTypeEnum.WindowsClient)
                    ' Fills rpt in place from the XML; nothing below reads xmlText again.
                    trans.fromXML(xmlText, rpt)
                End With

                ' The schema is read before the data so ReadXml loads rows against the declared
                ' tables and columns. Reading data first would leave the dataset without that
                ' structure.
                sr = New IO.StringReader(rpt.XMLSchema)
                dset = New WIC.Participant.dsReportedParticipation
                dset.ReadXmlSchema(sr)
                sr = New IO.StringReader(rpt.XMLText)
                dset.ReadXml(sr)

                ' Use same print routine to either 1) Windows Report Viewer, 2) Print, or 3) Export to Disk/Extract
                If dlg.OutputDestination = WIC.Reporting.OutputDestination.Printer Then
                    SendReportToPrinter(dset, rpt.GetReportParameters, AppDomain.CurrentDomain.BaseDirectory() + "..\Reports\" + rpt.ReportName, PrinterType.Text, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)
                ElseIf dlg.OutputDestination = WIC.Reporting.OutputDestination.File Then
                    ' File output always uses the Extract format, with an empty final argument.
                    SendReportToFile(dset, rpt.GetReportParameters, AppDomain.CurrentDomain.BaseDirectory() + "..\Reports\" + rpt.ReportName, WIC.Reporting.OutputFileFormat.Extract, "")
                ElseIf dlg.OutputDestination = WIC.Reporting.OutputDestination.WindowsReportViewer Then
                    SendReportToViewer(dset, rpt.GetReportParameters, AppDomain.CurrentDomain.BaseDirectory() + "..\Reports\" + rpt.ReportName, PrinterType.Text, rpt.ReportName, 1, WIC.Reporting.PaperOrientation.Landscape, False)
                ElseIf dlg.OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet Then
                    ' The spreadsheet branch does not use the report file. It copies
                    ' dset.Tables(0) into a new table of preformatted strings whose column order
                    ' must line up with sHeaders and sFormat below.
                    Dim dsetSS As DataSet
                    Dim dtSS As DataTable
                    'Common items to export
                    Dim idx As Integer
                    Dim expParms As WIC.Reporting.IReportParameter()
                    Dim rptExcel As Windows.Reporting.ExportToExcel
                    Dim sHeaders As ArrayList
                    Dim sFormat As ArrayList

                    dsetSS = New DataSet()
                    ' idx is the position of AgencyID in each row. It is 0 normally and 2 when
                    ' grantees are used, which leaves positions 0 and 1 for GranteeID and
                    ' GranteeName.
                    idx = 0
                    dtSS = dsetSS.Tables.Add("ExportData")

                    If dlg.GranteesAreUsed Then
                        idx = 2
                        dtSS.Columns.Add("GranteeID", GetType(String))
                        dtSS.Columns.Add("GranteeName", GetType(String))
                    End If

                    ' Without grantees there are 31 columns: 6 identity columns, 12 monthly
                    ' counts, COAvg and 12 monthly percentages. With grantees there are 33.
                    dtSS.Columns.Add("AgencyID", GetType(String))
                    dtSS.Columns.Add("AgencyName", GetType(String))
                    dtSS.Columns.Add("ServiceSiteID", GetType(String))
                    dtSS.Columns.Add("ServiceSiteName", GetType(String))
                    dtSS.Columns.Add("WICStatusDesc", GetType(String))
                    dtSS.Columns.Add("Priority", GetType(String))
                    dtSS.Columns.Add("OctCnt", GetType(String))
                    dtSS.Columns.Add("NovCnt", GetType(String))
                    dtSS.Columns.Add("DecCnt", GetType(String))
                    dtSS.Columns.Add("JanCnt", GetType(String))
                    dtSS.Columns.Add("FebCnt", GetType(String))
                    dtSS.Columns.Add("MarCnt", GetType(String))
                    dtSS.Columns.Add("AprCnt", GetType(String))
                    dtSS.Columns.Add("MayCnt", GetType(String))
                    dtSS.Columns.Add("JunCnt", GetType(String))
                    dtSS.Columns.Add("JulCnt", GetType(String))
                    dtSS.Columns.Add("AugCnt", GetType(String))
                    dtSS.Columns.Add("SepCnt", GetType(String))
                    dtSS.Columns.Add("OctPct", GetType(String))
                    dtSS.Columns.Add("NovPct", GetType(String))
                    dtSS.Columns.Add("DecPct", GetType(String))
                    dtSS.Columns.Add("JanPct", GetType(String))
                    dtSS.Columns.Add("FebPct", GetType(String))
                    dtSS.Columns.Add("MarPct", GetType(String))
                    dtSS.Columns.Add("AprPct", GetType(String))
                    dtSS.Columns.Add("MayPct", GetType(String))
                    dtSS.Columns.Add("JunPct", GetType(String))
                    dtSS.Columns.Add("JulPct", GetType(String))
                    dtSS.Columns.Add("AugPct", GetType(String))
                    dtSS.Columns.Add("SepPct", GetType(String))
                    dtSS.Columns.Add("COAvg", GetType(String))
                    ' VB array bounds are inclusive, so String(30) has 31 slots and String(32) has
                    ' 33, matching the column counts. The last index written is idx + 30, which is
                    ' 30 or 32.
                    Dim rowValues() As String = New String(30) {}
                    If (dlg.GranteesAreUsed = True) Then
                        rowValues = New String(32) {}
                    End If
                    ' The same rowValues array is reused for every row. That is safe for content
                    ' because both branches below assign every slot on each pass, so no value
                    ' carries over from the previous row.
                    For Each rw As DataRow In dset.Tables(0).Rows
                        Try
                            Dim dsrw As DataRow

                            If dlg.GranteesAreUsed Then
                                rowValues(idx - 2) = rw.Item("GranteeID")
                                rowValues(idx - 1) = rw.Item("GranteeName")
                            End If
                            rowValues(idx) = rw.Item("AgencyID")
                            rowValues(idx + 1) = rw.Item("AgencyName")
                            rowValues(idx + 2) = rw.Item("ServiceSiteID")
                            rowValues(idx + 3) = rw.Item("ServiceSiteName")
                            rowValues(idx + 4) = rw.Item("WICStatusDesc")
                            rowValues(idx + 5) = rw.Item("Priority")
                            ' A negative count becomes an empty cell; any other count is formatted
                            ' with thousands separators, e.g. 12345 becomes "12,345". IIf
                            ' evaluates both arguments, so the Int32 conversion runs even when the
                            ' negative branch is chosen.
                            rowValues(idx + 6) = IIf(rw.Item("OctCnt") >= 0, CType(rw.Item("OctCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 7) = IIf(rw.Item("NovCnt") >= 0, CType(rw.Item("NovCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 8) = IIf(rw.Item("DecCnt") >= 0, CType(rw.Item("DecCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 9) = IIf(rw.Item("JanCnt") >= 0, CType(rw.Item("JanCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 10) = IIf(rw.Item("FebCnt") >= 0, CType(rw.Item("FebCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 11) = IIf(rw.Item("MarCnt") >= 0, CType(rw.Item("MarCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 12) = IIf(rw.Item("AprCnt") >= 0, CType(rw.Item("AprCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 13) = IIf(rw.Item("MayCnt") >= 0, CType(rw.Item("MayCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 14) = IIf(rw.Item("JunCnt") >= 0, CType(rw.Item("JunCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 15) = IIf(rw.Item("JulCnt") >= 0, CType(rw.Item("JulCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 16) = IIf(rw.Item("AugCnt") >= 0, CType(rw.Item("AugCnt"), Int32).ToString("#,##0"), "")
                            rowValues(idx + 17) = IIf(rw.Item("SepCnt") >= 0, CType(rw.Item("SepCnt"), Int32).ToString("#,##0"), "")
                            ' AvgCnt fills the COAvg column at idx + 18 and is always formatted,
                            ' with no negative check, to two decimals, e.g. 1234.5 becomes
                            ' "1,234.50".
                            rowValues(idx + 18) = CType(rw.Item("AvgCnt"), Single).ToString("#,##0.00")
                            ' Percentages are written only when Priority is non-blank after
                            ' trimming; a blank Priority leaves all twelve percentage cells empty.
                            ' Each non-negative percentage gets one decimal, e.g. 45.67 becomes
                            ' "45.7".
                            If Not rw.Item("Priority").ToString().Trim() = "" Then
                                rowValues(idx + 19) = IIf(rw.Item("OctPct") >= 0, CType(rw.Item("OctPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 20) = IIf(rw.Item("NovPct") >= 0, CType(rw.Item("NovPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 21) = IIf(rw.Item("DecPct") >= 0, CType(rw.Item("DecPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 22) = IIf(rw.Item("JanPct") >= 0, CType(rw.Item("JanPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 23) = IIf(rw.Item("FebPct") >= 0, CType(rw.Item("FebPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 24) = IIf(rw.Item("MarPct") >= 0, CType(rw.Item("MarPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 25) = IIf(rw.Item("AprPct") >= 0, CType(rw.Item("AprPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 26) = IIf(rw.Item("MayPct") >= 0, CType(rw.Item("MayPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 27) = IIf(rw.Item("JunPct") >= 0, CType(rw.Item("JunPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 28) = IIf(rw.Item("JulPct") >= 0, CType(rw.Item("JulPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 29) = IIf(rw.Item("AugPct") >= 0, CType(rw.Item("AugPct"), Single).ToString("#,##0.0"), "")
                                rowValues(idx + 30) = IIf(rw.Item("SepPct") >= 0, CType(rw.Item("SepPct"), Single).ToString("#,##0.0"), "")
                            Else
                                rowValues(idx + 19) = ""
                                rowValues(idx + 20) = ""
                                rowValues(idx + 21) = ""
                                rowValues(idx + 22) = ""
                                rowValues(idx + 23) = ""
                                rowValues(idx + 24) = ""
                                rowValues(idx + 25) = ""
                                rowValues(idx + 26) = ""
                                rowValues(idx + 27) = ""
                                rowValues(idx + 28) = ""
                                rowValues(idx + 29) = ""
                                rowValues(idx + 30) = ""
                            End If

                            ' Rows.Add with an array fills columns by position, so slot n lands in
                            ' the nth column added above.
                            dsrw = dtSS.Rows.Add(rowValues)

                        Catch ex As Exception
                            Throw
                        End Try

                    Next rw
                    ' The month count headers read report parameters by fixed position: Jan
                    ' through Dec map to indices 4, 6, 8 … 26 in steps of 2. This requires at
                    ' least 27 parameters.
                    expParms = rpt.GetReportParameters()
                    rptExcel = New Windows.Reporting.ExportToExcel()
                    sHeaders = New ArrayList()
                    sFormat = New ArrayList
                    Try

                        If dlg.GranteesAreUsed Then
                            sHeaders.Add("Grantee ID")
                            sHeaders.Add("Grantee Name")
                        End If

                        sHeaders.Add("Agency ID")
                        sHeaders.Add("Agency Name")

                        sHeaders.Add("Clinic ID")
                        sHeaders.Add("Clinic Name")

                        sHeaders.Add("Description")
                        sHeaders.Add("Priority")
                        ' A non-empty parameter value is appended in brackets, e.g. a value "v"
                        ' gives "Oct Cnt [v]"; an empty value leaves plain "Oct Cnt". Headers are
                        ' added in the same Oct-to-Sep order as the table columns.
                        sHeaders.Add("Oct Cnt" & CStr(IIf(expParms(22).Value.ToString() <> "", " [" & expParms(22).Value.ToString() & "]", "")))
                        sHeaders.Add("Nov Cnt" & CStr(IIf(expParms(24).Value.ToString() <> "", " [" & expParms(24).Value.ToString() & "]", "")))
                        sHeaders.Add("Dec Cnt" & CStr(IIf(expParms(26).Value.ToString() <> "", " [" & expParms(26).Value.ToString() & "]", "")))
                        sHeaders.Add("Jan Cnt" & CStr(IIf(expParms(4).Value.ToString() <> "", " [" & expParms(4).Value.ToString() & "]", "")))
                        sHeaders.Add("Feb Cnt" & CStr(IIf(expParms(6).Value.ToString() <> "", " [" & expParms(6).Value.ToString() & "]", "")))
                        sHeaders.Add("Mar Cnt" & CStr(IIf(expParms(8).Value.ToString() <> "", " [" & expParms(8).Value.ToString() & "]", "")))
                        sHeaders.Add("Apr Cnt" & CStr(IIf(expParms(10).Value.ToString() <> "", " [" & expParms(10).Value.ToString() & "]", "")))
                        sHeaders.Add("May Cnt" & CStr(IIf(expParms(12).Value.ToString() <> "", " [" & expParms(12).Value.ToString() & "]", "")))
                        sHeaders.Add("Jun Cnt" & CStr(IIf(expParms(14).Value.ToString() <> "", " [" & expParms(14).Value.ToString() & "]", "")))
                        sHeaders.Add("Jul Cnt" & CStr(IIf(expParms(16).Value.ToString() <> "", " [" & expParms(16).Value.ToString() & "]", "")))
                        sHeaders.Add("Aug Cnt" & CStr(IIf(expParms(18).Value.ToString() <> "", " [" & expParms(18).Value.ToString() & "]", "")))
                        sHeaders.Add("Sep Cnt" & CStr(IIf(expParms(20).Value.ToString() <> "", " [" & expParms(20).Value.ToString() & "]", "")))

                        ' Header labels differ from column names (COAvg is shown as "C/O Avg",
                        ' ServiceSite as Clinic), so only order and count, 31 or 33, tie headers
                        ' to columns.
                        sHeaders.Add("C/O Avg")
                        sHeaders.Add("Oct Pct")
                        sHeaders.Add("Nov Pct")
                        sHeaders.Add("Dec Pct")
                        sHeaders.Add("Jan Pct")
                        sHeaders.Add("Feb Pct")
                        sHeaders.Add("Mar Pct")
                        sHeaders.Add("Apr Pct")
                        sHeaders.Add("May Pct")
                        sHeaders.Add("Jun Pct")
                        sHeaders.Add("Jul Pct")
                        sHeaders.Add("Aug Pct")
                        sHeaders.Add("Sep Pct")

                        If dlg.GranteesAreUsed Then
                            ' The text range covers exactly the leading identity columns: 8 with
                            ' grantees (A to H) and 6 without (A to F). The numeric count and
                            ' percentage columns after them are not in this range.
                            sFormat.Add("A:H,@") 'Format columns as text(@)
                        Else
                            sFormat.Add("A:F,@") 'Format columns as text(@)

                        End If

                        ' The staff name printed on the export is the full name from the profile
                        ' of the currently signed-in user.
                        Dim securityMgr As AuthenticationManager = New AuthenticationManager
                        Dim profile As UserProfile = New UserProfile
                        Dim staffName As String
                        Dim dateRange As String

                        profile = Instance.SystemServicesAgent.GetUserProfile(securityMgr.CurrentUser.UserId)
                        staffName = profile.FullName
                        rptExcel.Reportname = ReportedParticipationMonthly
                        rptExcel.StaffMemberName = staffName
                        ' The export heading location comes from the locally cached business
                        ' rules, not from the dialog.
                        rptExcel.ReportLocation = WIC.LocalCache.BusinessRules.GetReportHeading().ToString()

                        dateRange = ""
                        If dlg.cboMonth.SelectedValue >= 10 Then
                            dateRange = "October " & dlg.nudYear.Value.ToString
                        Else
                            dateRange = "October " & (dlg.nudYear.Value - 1).ToString
                        End If
                        ' The spreadsheet's date line shows only the selected month's display text
                        ' and year, e.g. "Month of March" followed by the year.
                        rptExcel.DateRange = "Month of " & dlg.cboMonth.Text & " " & dlg.nudYear.Value.ToString
                        ' The export is labelled with the fixed report ID "CLD007".
                        rptExcel.ReportID = "CLD007"

                        'Perform export for spreadsheet
                        rptExcel.SaveAsExcel(dsetSS, rptExcel.Reportname, rptExcel.ReportID, Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, sHeaders, rptExcel.ReportLocation, rptExcel.StaffMemberName, sFormat, rptExcel.DateRange, "", "")

                    Catch ex As Exception
                        Throw ex

                    End Try

                End If
            End If

        Catch ex As Exception
            Throw ex

        Finally
            ' Runs after success, cancel or any exception. All reads of dialog properties have
            ' finished by this point, so disposing it here cannot cut off values still in use.
            reportParms = Nothing
            dlg.Dispose()
        End Try

    End Sub

End Class
