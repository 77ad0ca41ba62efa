' Builds and sends three state-office reports from a month/year dialog: a caseload assigned
' comparison (enrollment or reported variant), a participant insurance type listing, and a WIC
' monthly unduplicated participation report. Each method sets up a frmReportDialogWithMonthYear
' and shows it modally. On OK it calls a CaseLoadServices method for the chosen month and year,
' loads the returned XML into a typed dataset or business list, and fills a fixed-size
' ReportParameter array slot by slot. The two participation-style reports derive per-month
' close-out flags by walking the twelve months of the federal year from the dialog's
' FederalStartCCYM and comparing numeric CCYYMM values against the dialog's close-out and report
' months. The result goes to ReportManager's printer, file or viewer call depending on the
' destination chosen in the dialog.
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Shared
Imports WIC.LocalCache
Imports System.IO
Imports DRALENIA.BPDS.Windows.Forms
Imports SO = WIC.CaseloadMgmt
Imports DA = DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Utilities


Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region "Constants"

    'Constants

#End Region

#Region "Report Generation"
    ''' <summary>
    ''' Builds the caseload assigned comparison report. IsEnrollment selects the dialog title, the
    ''' service flag, the ReportName text and the definition class, while both variants use the same
    ''' CaseAssignedComparisonEnroll.rpt layout and the same 42 parameters. Any exception raised
    ''' inside the Try is passed to HandleException instead of reaching the caller.
    ''' </summary>
    Private Sub GenerateCaseloadAssignedCompEnrolledReport(ByVal IsEnrollment As Boolean)
        Try
            Dim frmReportDialog As New frmReportDialogWithMonthYear
            Dim templateParameter As New ReportParameter
            Dim rptArr As ReportParameter()
            Dim RptPath As String = System.AppDomain.CurrentDomain.BaseDirectory & _
            "..\Reports\" & "CaseAssignedComparisonEnroll" & ".rpt"

            If IsEnrollment = True Then
                frmReportDialog.Text = "Generate Caseload Assigned Comparison - Enrollment"
            Else
                frmReportDialog.Text = CaseloadAssignCompRptdDialogTitle
            End If

            frmReportDialog.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWEB, HelpIntegration.MainExecutableModeEnum.StateOfficeDefault)
            frmReportDialog.HelpProvider = "SO\Generate_Caseload_Assigned_Comparison_-_Enrollment_Report_SCREEN.htm"
            frmReportDialog.LessThanOrEqualPCCurrentYear = True
            ' Every close-out flag starts as "N". The month loop later sets only closed-out months
            ' to "Y", so the flags for all other months reach the report as "N".
            frmReportDialog.IsJanCo = "N"
            frmReportDialog.IsFebCo = "N"
            frmReportDialog.IsMarCo = "N"
            frmReportDialog.IsAprCo = "N"
            frmReportDialog.IsMayCo = "N"
            frmReportDialog.IsJunCo = "N"
            frmReportDialog.IsJulCo = "N"
            frmReportDialog.IsAugCo = "N"
            frmReportDialog.IsSepCo = "N"
            frmReportDialog.IsOctCo = "N"
            frmReportDialog.IsNovCo = "N"
            frmReportDialog.IsDecCo = "N"
            ' Nothing is loaded or sent unless the user confirms with OK; cancelling leaves the
            ' method without effect.
            If frmReportDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Dim strReportMonth As String = (frmReportDialog.Year & frmReportDialog.Month)
                Dim strXML As String = String.Empty
                ' Besides month and year, the service receives the dialog's close-out month and
                ' the IsEnrollment flag.
                strXML = ServiceAgents.ServiceInstance.CaseLoadServices.LoadCaseloadAssignedComparisonEnroll _
                                    (CInt(frmReportDialog.Month), CInt(frmReportDialog.Year), frmReportDialog.CloseOutMothCCYYMM, IsEnrollment)

                'Creating Translator object
                Dim oTrans As New DataSetTranslator
                'Validating XML
                oTrans.CheckForException(strXML)

                ' StringReader lets ReadXml parse the service's XML string directly into the typed
                ' dataset.
                Dim xmlReader As New StringReader(strXML)
                Dim ds As New SO.dsCaseloadAssignedComparisonEnroll

                ds.ReadXml(xmlReader)

                ' The array has 42 slots: 0–3 hold fixed headings, 4–27 hold two header values per
                ' calendar month (January first), 28 holds the close-out count, 29–40 hold one
                ' flag per month in October-to-September order, and 41 holds the report name.
                ' Every slot is assigned below.
                rptArr = CType(Array.CreateInstance(templateParameter.GetType, 42), ReportParameter())

                rptArr(0) = New ReportParameter
                rptArr(0).Name = "RPTHEADING"
                rptArr(0).Value = BusinessRules.GetReportHeading

                rptArr(1) = New ReportParameter
                rptArr(1).Name = "REPORTPERIOD"
                rptArr(1).Value = "Month of " & MonthName(CInt(frmReportDialog.Month), False) & " " & frmReportDialog.Year.ToString

                rptArr(2) = New ReportParameter
                rptArr(2).Name = "ENDOFLISTING"
                rptArr(2).Value = ""

                rptArr(3) = New ReportParameter
                rptArr(3).Name = "USERNAME"
                rptArr(3).Value = mUserName

                ' j walks the month-header slots and advances twice per month, so after twelve
                ' months it has reached 28, the first slot filled by fixed index.
                Dim j As Integer = 4
                Dim CloseOutMonthsCount As Integer = 0
                Dim CO_MonthYR As String

                ' The loop runs in calendar order, but each month's year follows a federal year
                ' starting in October of FederalStartCCYM's year: months 10–12 take the start year
                ' and months 1–9 take the following year.
                For i As Integer = 1 To 12

                    rptArr(j) = New ReportParameter
                    rptArr(j).Name = UCase(MonthName(i, True)) & "HD1"

                    ' Two-digit year label: characters 3–4 of FederalStartCCYM, plus one for
                    ' January to September. With "202310", October gives "23" and March gives 23+1
                    ' = 24. The numeric conversion drops leading zeros, which PadLeft restores
                    ' (for example "05" + 1 becomes 6, then "06").
                    Dim prevYR As String = IIf(i > 9, Mid(frmReportDialog.FederalStartCCYM, 3, 2), CDbl(Mid(frmReportDialog.FederalStartCCYM, 3, 2)) + 1).ToString.PadLeft(2, "0")

                    ' For the example above, March yields name MARHD1 and value "MAR 24".
                    rptArr(j).Value = UCase(MonthName(i, True)) & " " & prevYR
                    j = j + 1

                    rptArr(j) = New ReportParameter
                    rptArr(j).Name = UCase(MonthName(i, True)) & "HD2"
                    ' CO_MonthYR is the same month as a CCYYMM string built with the four-digit
                    ' year, e.g. "202403" for March when FederalStartCCYM is "202310". This lets
                    ' it be compared numerically with the dialog's CCYYMM values.
                    CO_MonthYR = IIf(i > 9, Strings.Left(frmReportDialog.FederalStartCCYM, 4), CDbl(Strings.Left(frmReportDialog.FederalStartCCYM, 4)) + 1) & CStr(i).PadLeft(2, "0")
                    ' Months later than the dialog's current CCYYMM get an empty status.
                    If CDbl(CO_MonthYR) <= CLng(frmReportDialog.Curr_CCYYMM) Then
                        ' Status precedence is "C/O" when the month is at or before both the
                        ' close-out month and the report month. Otherwise it is "30DY" when the
                        ' month equals the prior-month 30-day CCYYMM, then "ISSD" when it equals
                        ' the current month; each also requires the month to be no later than the
                        ' report month. Anything else is empty. IIf evaluates all of its
                        ' arguments, so every dialog value here goes through CInt even when an
                        ' earlier branch wins, and a non-numeric one throws.
                        rptArr(j).Value =
                        IIf(CInt(CO_MonthYR) <= CInt(frmReportDialog.CloseOutMothCCYYMM) AndAlso CInt(CO_MonthYR) <= CInt(frmReportDialog.ReportCCYM), "C/O", IIf(CInt(CO_MonthYR) = CInt(frmReportDialog.PriorMonth30DayCCYYMM) AndAlso CInt(CO_MonthYR) <= CInt(frmReportDialog.ReportCCYM), "30DY", IIf(CInt(CO_MonthYR) = CInt(frmReportDialog.Curr_CCYYMM) AndAlso CInt(CO_MonthYR) <= CInt(frmReportDialog.ReportCCYM), "ISSD", "")))
                    Else
                        rptArr(j).Value = ""
                    End If

                    j = j + 1


                    ' Uses the "C/O" condition without the current-month limit. Example: with
                    ' close-out 202312 and report month 202402, October to December match, giving
                    ' a count of 3 and IsOctCo, IsNovCo and IsDecCo set to "Y".
                    If CInt(CO_MonthYR) <= CInt(frmReportDialog.CloseOutMothCCYYMM) AndAlso CInt(CO_MonthYR) <= CInt(frmReportDialog.ReportCCYM) Then
                        CloseOutMonthsCount = CloseOutMonthsCount + 1
                        ' Characters 5–6 of CO_MonthYR are the two-digit month, which picks the
                        ' flag to set.
                        Select Case (Mid(CO_MonthYR, 5, 2))
                            Case "01" ' i.e., January
                                frmReportDialog.IsJanCo = "Y"
                            Case "02" ' i.e., February
                                frmReportDialog.IsFebCo = "Y"
                            Case "03" ' i.e., March
                                frmReportDialog.IsMarCo = "Y"
                            Case "04" ' i.e., April
                                frmReportDialog.IsAprCo = "Y"
                            Case "05" ' i.e., May
                                frmReportDialog.IsMayCo = "Y"
                            Case "06" ' i.e., June
                                frmReportDialog.IsJunCo = "Y"
                            Case "07" ' i.e., July
                                frmReportDialog.IsJulCo = "Y"
                            Case "08" ' i.e., August
                                frmReportDialog.IsAugCo = "Y"
                            Case "09" ' i.e., September
                                frmReportDialog.IsSepCo = "Y"
                            Case "10" ' i.e., October
                                frmReportDialog.IsOctCo = "Y"
                            Case "11" ' i.e., November
                                frmReportDialog.IsNovCo = "Y"
                            Case "12" ' i.e., December
                                frmReportDialog.IsDecCo = "Y"
                        End Select
                    Else
                        CloseOutMonthsCount = CloseOutMonthsCount + 0
                    End If
                Next

                ' Written by fixed index, which relies on the loop having filled exactly slots
                ' 4–27.
                rptArr(28) = New ReportParameter
                rptArr(28).Name = "NumCloseOutMonths"
                rptArr(28).Value = CloseOutMonthsCount

                rptArr(29) = New ReportParameter
                ' The twelve flags go out in October-to-September order, unlike the calendar-order
                ' month headers.
                rptArr(29).Name = "IsOctCO"
                rptArr(29).Value = frmReportDialog.IsOctCo

                rptArr(30) = New ReportParameter
                rptArr(30).Name = "IsNovCO"
                rptArr(30).Value = frmReportDialog.IsNovCo

                rptArr(31) = New ReportParameter
                rptArr(31).Name = "IsDecCO"
                rptArr(31).Value = frmReportDialog.IsDecCo

                rptArr(32) = New ReportParameter
                rptArr(32).Name = "IsJanCO"
                rptArr(32).Value = frmReportDialog.IsJanCo

                rptArr(33) = New ReportParameter
                rptArr(33).Name = "IsFebCO"
                rptArr(33).Value = frmReportDialog.IsFebCo

                rptArr(34) = New ReportParameter
                rptArr(34).Name = "IsMarCO"
                rptArr(34).Value = frmReportDialog.IsMarCo

                rptArr(35) = New ReportParameter
                rptArr(35).Name = "IsAprCO"
                rptArr(35).Value = frmReportDialog.IsAprCo

                rptArr(36) = New ReportParameter
                rptArr(36).Name = "IsMayCO"
                rptArr(36).Value = frmReportDialog.IsMayCo

                rptArr(37) = New ReportParameter
                rptArr(37).Name = "IsJunCO"
                rptArr(37).Value = frmReportDialog.IsJunCo

                rptArr(38) = New ReportParameter
                rptArr(38).Name = "IsJulCO"
                rptArr(38).Value = frmReportDialog.IsJulCo

                rptArr(39) = New ReportParameter
                rptArr(39).Name = "IsAugCO"
                rptArr(39).Value = frmReportDialog.IsAugCo

                rptArr(40) = New ReportParameter
                rptArr(40).Name = "IsSepCO"
                rptArr(40).Value = frmReportDialog.IsSepCo

                ' Only the ReportName text differs between the two variants in this block.
                If IsEnrollment = True Then
                    rptArr(41) = New ReportParameter
                    rptArr(41).Name = "ReportName"
                    rptArr(41).Value = CaseloadAssignCompEnrollText
                Else
                    rptArr(41) = New ReportParameter
                    rptArr(41).Name = "ReportName"
                    rptArr(41).Value = CaseloadAssignCompRptdText
                End If

                ' Both definition classes receive the same dataset, parameters and .rpt file name;
                ' IsEnrollment alone picks the class.
                Dim definition As WIC.Reporting.TTXReportDefinition
                If IsEnrollment Then
                    definition = New CaseloadAssignedCompEnrolledReportDefinition(ds, rptArr, "CaseAssignedComparisonEnroll.rpt")
                Else
                    definition = New CaseloadAssignedCompRptdReportDefinition(ds, rptArr, "CaseAssignedComparisonEnroll.rpt")
                End If
                ' A destination equal to MaxReportType goes to the printer. A destination matching
                ' none of the three branches produces no output and no message.
                If frmReportDialog.ReportDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(definition)
                ElseIf frmReportDialog.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(definition)
                ElseIf frmReportDialog.ReportDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(definition)
                End If
            End If

        Catch ex As Exception
            ' Errors from the service call, XML check, dataset load or output are reported against
            ' this form's caption.
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the participant insurance type report for one month, with the dialog preset to the
    ''' month and year of the current month-end date.
    ''' </summary>
    Private Sub GenerateParticipantInsuranceTypeReport()
        Dim lFormDialog As New frmReportDialogWithMonthYear
        Dim moBusinessList As New SO.ParticipantInsuranceTypeListItems
        Dim endMonthDate As Date
        Dim mProcessControl As New ProcessControl
        Dim mProcessControlXML As String
        Dim templateParameter As New ReportParameter
        Dim RptArr As ReportParameter()
        Dim moTranslator As New DA.Translator

        lFormDialog.Text = PartInsurTypeDialogText
        lFormDialog.HelpProvider = "SO\Generate_Participant_Insurance_Type_Report_SCREEN.htm"
        lFormDialog.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWEB, HelpIntegration.MainExecutableModeEnum.StateOfficeDefault)

        ' get current month-end date for selecting default month and year in dialog
        mProcessControlXML = ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo
        ' Fills mProcessControl from the process control XML. This and the service call before it
        ' run outside the Try, so a failure here reaches the caller rather than HandleException.
        moTranslator.fromXML(mProcessControlXML, mProcessControl)

        ' The preset comes from CurrentMonthEndDate, e.g. a month end of 31 March 2024 preselects
        ' March and 2024.
        lFormDialog.SetSelectedMonth = MonthName(mProcessControl.CurrentMonthEndDate.Month)
        lFormDialog.Year = mProcessControl.CurrentMonthEndDate.Year

        Try
            If lFormDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                Dim myMonth As Integer = lFormDialog.Month
                Dim myYear As Integer = lFormDialog.Year
                ' The first of the chosen month is parsed from an M/01/YYYY string. The end date
                ' adds one day less than the month's length, e.g. February 2024 gives 2/1/2024
                ' plus 28 days = 2/29/2024.
                Dim startMonthDate As Date = CDate(CStr(myMonth) & "/01/" & CStr(myYear))
                endMonthDate = startMonthDate.AddDays(Date.DaysInMonth(myYear, myMonth) - 1)

                ' The items are requested by month and year only; the computed dates are not
                ' passed.
                Dim strXML As String = ServiceAgents.ServiceInstance.CaseLoadServices.GetParticipantInsuranceTypeItems(CInt(lFormDialog.Month), CInt(lFormDialog.Year))

                ' Unlike the other two reports, the XML is mapped into a business list by
                ' DA.Translator rather than read into a DataSet, and CheckForException is not
                ' called.
                moTranslator.fromXML(strXML, moBusinessList)

                ' Four slots: heading, end-of-listing text, report period and user name.
                RptArr = CType(Array.CreateInstance(templateParameter.GetType, 4), ReportParameter())

                RptArr(0) = New ReportParameter
                RptArr(0).Name = "RPTHEADING"
                RptArr(0).Value = BusinessRules.GetReportHeading

                RptArr(1) = New ReportParameter
                RptArr(1).Name = "ENDOFLISTING"
                RptArr(1).Value = PartInsurTypeText

                RptArr(2) = New ReportParameter
                RptArr(2).Name = "REPORTPERIOD"
                RptArr(2).Value = MonthName(CInt(lFormDialog.Month), False).ToString & " " & CInt(lFormDialog.Year).ToString

                RptArr(3) = New ReportParameter
                RptArr(3).Name = "USERNAME"
                RptArr(3).Value = mUserName

                ' The destination is read from CtlReportDestination.OutputDestination instead of
                ' the dialog's ReportDestination property used elsewhere. Each branch builds its
                ' own definition from the same list and parameters.
                If lFormDialog.CtlReportDestination.OutputDestination = MaxReportType Then
                    ReportManager.SendReportToPrinter(New ParticipantInsuranceTypeReportDefinition(moBusinessList, RptArr))
                ElseIf lFormDialog.CtlReportDestination.OutputDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New ParticipantInsuranceTypeReportDefinition(moBusinessList, RptArr))
                ElseIf lFormDialog.CtlReportDestination.OutputDestination = OutputDestination.Viewer Then
                    ReportManager.SendReportToViewer(New ParticipantInsuranceTypeReportDefinition(moBusinessList, RptArr))
                End If

            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            ' Runs in Finally, so it happens whether the dialog was cancelled, the report was
            ' sent, or an exception was handled.
            templateParameter = Nothing
            moBusinessList = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Builds the WIC monthly unduplicated participation report, passing the typed dataset and the
    ''' .rpt path to ReportManager directly rather than wrapping them in a definition object. There
    ''' is no Try block, so any exception from the service call, CheckForException, ReadXml or the
    ''' output calls propagates to the caller.
    ''' </summary>
    Private Sub GenerateReportedParticipationWICUnDuplicatedReport()
        Dim lFormDialog As New frmReportDialogWithMonthYear
        Dim templateParameter As New ReportParameter
        Dim RptArr As ReportParameter()
        ' The path is resolved relative to the application base directory, one level up, in
        ' Reports.
        Dim reportpath As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" & "ReportedParticipationWICMonthlyUnduplicated" & ".rpt"

        lFormDialog.Text = ReportedParticipation1
        lFormDialog.HelpNameSpace = HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWEB, HelpIntegration.MainExecutableModeEnum.StateOfficeDefault)
        lFormDialog.LessThanOrEqualPCCurrentYear = True
        lFormDialog.HelpProvider = "SO\Generate_Reported_Participation_WIC_-_Monthly_Unduplicated_Report_SCREEN.htm"
        ' The close-out flags are reset to "N" so that months the loop does not mark go out as
        ' "N".
        lFormDialog.IsJanCo = "N"
        lFormDialog.IsFebCo = "N"
        lFormDialog.IsMarCo = "N"
        lFormDialog.IsAprCo = "N"
        lFormDialog.IsMayCo = "N"
        lFormDialog.IsJunCo = "N"
        lFormDialog.IsJulCo = "N"
        lFormDialog.IsAugCo = "N"
        lFormDialog.IsSepCo = "N"
        lFormDialog.IsOctCo = "N"
        lFormDialog.IsNovCo = "N"
        lFormDialog.IsDecCo = "N"

        If lFormDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' The federal start CCYM drives the month loop below.
            Dim strFedStartCCYM As String = lFormDialog.FederalStartCCYM
            Dim CurrMonthYear As String = lFormDialog.Curr_CCYYMM
            ' The report month is the dialog's year followed by its month, joined as text.
            Dim strReportMonth As String = (lFormDialog.Year & lFormDialog.Month)
            Dim strXML As String = String.Empty
            strXML = ServiceAgents.ServiceInstance.CaseLoadServices.LoadRptdParticipationWicUnDuplicated(lFormDialog.Month, lFormDialog.Year, True)

            Dim oTrans As New DataSetTranslator
            oTrans.CheckForException(strXML)

            Dim xmlReader As New StringReader(strXML)
            Dim ds As New SO.dsrptdParticipationWicUnDupli
            ds.ReadXml(xmlReader)

            ' 19 slots: 0–5 hold headings and report info, 6 the close-out count, and 7–18 one
            ' flag per month from October to September. Unlike the comparison report, there are no
            ' per-month header texts.
            RptArr = CType(Array.CreateInstance(templateParameter.GetType, 19), ReportParameter())

            RptArr(0) = New ReportParameter
            RptArr(0).Name = "parReportHeading"
            RptArr(0).Value = BusinessRules.GetReportHeading

            RptArr(1) = New ReportParameter
            RptArr(1).Name = "parReportName"
            RptArr(1).Value = ReportedParticipation

            RptArr(2) = New ReportParameter
            RptArr(2).Name = "parReportName2"
            RptArr(2).Value = "WIC"

            RptArr(3) = New ReportParameter
            RptArr(3).Name = "parReportMonth"
            RptArr(3).Value = strReportMonth

            RptArr(4) = New ReportParameter
            RptArr(4).Name = "parFiscalYearStart"
            ' 10 is the month at which the loop below switches from the start year to the
            ' following year.
            RptArr(4).Value = 10

            RptArr(5) = New ReportParameter
            RptArr(5).Name = "USERNAME"
            RptArr(5).Value = mUserName


            Dim CO_MonthYR As String
            Dim CloseOutMonthsCount As Integer = 0

            For i As Integer = 1 To 12
                ' Same CCYYMM derivation as in the comparison report. For example, start "202310"
                ' gives "202310" for i = 10 and "202401" for i = 1.
                CO_MonthYR = IIf(i > 9, Strings.Left(strFedStartCCYM, 4), CDbl(Strings.Left(strFedStartCCYM, 4)) + 1) & CStr(i).PadLeft(2, "0")
                ' A month counts as closed out when it is at or before both the close-out month
                ' and the report month. Unlike the comparison report, there is no current-month
                ' limit and no status text here.
                If CInt(CO_MonthYR) <= CInt(lFormDialog.CloseOutMothCCYYMM) AndAlso CInt(CO_MonthYR) <= CInt(lFormDialog.ReportCCYM) Then
                    CloseOutMonthsCount = CloseOutMonthsCount + 1
                    Select Case (Mid(CO_MonthYR, 5, 2))
                        Case "01" ' i.e., January
                            lFormDialog.IsJanCo = "Y"
                        Case "02" ' i.e., February
                            lFormDialog.IsFebCo = "Y"
                        Case "03" ' i.e., March
                            lFormDialog.IsMarCo = "Y"
                        Case "04" ' i.e., April
                            lFormDialog.IsAprCo = "Y"
                        Case "05" ' i.e., May
                            lFormDialog.IsMayCo = "Y"
                        Case "06" ' i.e., June
                            lFormDialog.IsJunCo = "Y"
                        Case "07" ' i.e., July
                            lFormDialog.IsJulCo = "Y"
                        Case "08" ' i.e., August
                            lFormDialog.IsAugCo = "Y"
                        Case "09" ' i.e., September
                            lFormDialog.IsSepCo = "Y"
                        Case "10" ' i.e., October
                            lFormDialog.IsOctCo = "Y"
                        Case "11" ' i.e., November
                            lFormDialog.IsNovCo = "Y"
                        Case "12" ' i.e., December
                            lFormDialog.IsDecCo = "Y"
                    End Select
                Else
                    CloseOutMonthsCount = CloseOutMonthsCount + 0
                End If
            Next

            ' The count equals the number of flags set to "Y" below, since both come from the same
            ' test.
            RptArr(6) = New ReportParameter
            RptArr(6).Name = "NumCloseOutMonths"
            RptArr(6).Value = CloseOutMonthsCount

            RptArr(7) = New ReportParameter
            RptArr(7).Name = "IsOctCO"
            RptArr(7).Value = lFormDialog.IsOctCo

            RptArr(8) = New ReportParameter
            RptArr(8).Name = "IsNovCO"
            RptArr(8).Value = lFormDialog.IsNovCo

            RptArr(9) = New ReportParameter
            RptArr(9).Name = "IsDecCO"
            RptArr(9).Value = lFormDialog.IsDecCo

            RptArr(10) = New ReportParameter
            RptArr(10).Name = "IsJanCO"
            RptArr(10).Value = lFormDialog.IsJanCo

            RptArr(11) = New ReportParameter
            RptArr(11).Name = "IsFebCO"
            RptArr(11).Value = lFormDialog.IsFebCo

            RptArr(12) = New ReportParameter
            RptArr(12).Name = "IsMarCO"
            RptArr(12).Value = lFormDialog.IsMarCo

            RptArr(13) = New ReportParameter
            RptArr(13).Name = "IsAprCO"
            RptArr(13).Value = lFormDialog.IsAprCo

            RptArr(14) = New ReportParameter
            RptArr(14).Name = "IsMayCO"
            RptArr(14).Value = lFormDialog.IsMayCo

            RptArr(15) = New ReportParameter
            RptArr(15).Name = "IsJunCO"
            RptArr(15).Value = lFormDialog.IsJunCo

            RptArr(16) = New ReportParameter
            RptArr(16).Name = "IsJulCO"
            RptArr(16).Value = lFormDialog.IsJulCo

            RptArr(17) = New ReportParameter
            RptArr(17).Name = "IsAugCO"
            RptArr(17).Value = lFormDialog.IsAugCo

            RptArr(18) = New ReportParameter
            RptArr(18).Name = "IsSepCO"
            RptArr(18).Value = lFormDialog.IsSepCo


            ' An unmatched destination is not ignored here: it falls through to an Excel file,
            ' while the File destination writes PDF.
            If lFormDialog.ReportDestination = MaxReportType Then
                'Sending Report to the printer
                ReportManager.SendReportToPrinter(ds, RptArr, reportpath)
            ElseIf lFormDialog.ReportDestination = OutputDestination.File Then
                'Sending Report to File
                ReportManager.SendReportToFile(ds, RptArr, reportpath, OutputFileFormat.PDFFile)
            ElseIf lFormDialog.ReportDestination = OutputDestination.Viewer Then
                ' The viewer call skips one optional argument and passes a window title.
                ReportManager.SendReportToViewer _
                    (ds, RptArr, reportpath, , "Reported Participation WIC- Monthly Undplicated")
            Else
                'Sending the Report to default Excel
                ReportManager.SendReportToFile(ds, RptArr, reportpath, OutputFileFormat.Excel)
            End If
        End If
    End Sub
#End Region


End Class
