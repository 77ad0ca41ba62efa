' Adds report routines to the state office report list form. The one to one reconciliation routine
' asks for a month and year, turns them into the first and last day of that month, fetches data
' from FoodInstrumentServices and sends it with four Crystal parameters to the printer, a file or
' the viewer. AnyDirectDistributionSites picks the path. When it is true, rows are copied into a
' typed dataset and sent with an .rpt file path. Otherwise the raw dataset is wrapped in a report
' definition object. The BMI routine shows a fixed period in the viewer, the mid-certification
' routine hands off to ParticipantReportDialogs, and the close button cancels the form.
Imports WIC.Participant
Imports WIC.ServiceAgents.ServiceInstance
Imports WIC.Windows.Reporting
Imports WIC.Common
Imports WIC.Common.CrystalReportTypeEnum
Imports WIC.Common.Utilities
Imports WIC.LocalCache.BusinessRules
Imports WIC.Entity
Imports WIC.Reporting
Imports WIC.Shared


Partial Public Class frmStateOfficeReportList
    Inherits DRALENIA.BPDS.Windows.Forms.Form


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '' PURPOSE : Generate the One To One Reconciliation Report for State Office Reports
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub GenerateOneToOneReconReport()
        ' The dialog stays alive until End Using because its ReportDestination is read after
        ' ShowDialog returns, when the report is sent.
        Using oReportDialog As New WIC.Windows.Common.frmReportDialogWithMonthYear
        Dim ds As New DataSet()
        Dim iIssuanceType As WIC.Common.Utilities.ClinicIssuanceType = WIC.Common.Utilities.ClinicIssuanceType.ALL
        ' Typed dataset filled only on the direct distribution path; rows are copied into its
        ' first table.
        Dim dsForReport As New WIC.DirectDistribution.dsOneTo1ReconciliationDD()
        Dim drNewReportRow As DataRow
        Dim parReportParameter As New ReportParameter()

        '09/26/2016 - rptOneToOneReconDD.rpt must be in the Reports folder of the Main project

        Dim strReportFile As String = String.Empty
        Dim rReportParameters() As ReportParameter

        'Changes made to add month-year dialog - 04/12/2007
        Dim iYear As Integer
        Dim iMonth As Integer
        Dim dReportMonthYear As DateTime
        Dim dtStartOfMonth As DateTime
        Dim dtEndOfMonth As DateTime
        Dim dtReportMonthYear As DateTime
        'end of changes

        If AnyDirectDistributionSites() Then
            oReportDialog.Text = "Generate One to One Reconciliation Report"
            ' Path is built from the application base directory, one folder up, into Reports. Only
            ' the direct distribution overloads use it, so the other path leaves it empty.
            strReportFile = AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptOneToOneReconDD.rpt"
        Else
            ' Both branches set the same title; only the direct distribution branch sets a report
            ' file path.
            oReportDialog.Text = "Generate One to One Reconciliation Report"
        End If
        oReportDialog.HelpNameSpace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.StateOffice)
        oReportDialog.HelpProvider = "so/generate_one_to_one_reconciliation_report_screen.htm"

        ' Data is fetched and the report sent only when the user confirms with OK; any other
        ' result ends the routine.
        If oReportDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            'Changes made to add month-year dialog - 04/12/2007
            iYear = oReportDialog.nudYear.Value
            iMonth = CType(oReportDialog.cboMonth.SelectedValue, Int32)
            ' The string is converted implicitly using the current culture's date parsing. For
            ' example, month 3 and year 2016 give "3/01/2016", which a month-first culture reads
            ' as 1 March 2016.
            dReportMonthYear = iMonth & "/01/" & iYear
            dtReportMonthYear = iMonth & "/01/" & iYear
            'end of changes
            dtStartOfMonth = dReportMonthYear
            ' Adding one month and taking away one day gives the last day of the month. For
            ' example, 1 March 2016 becomes 1 April and then 31 March, and February 2016 ends on
            ' the 29th. Both bounds carry a midnight time.
            dtEndOfMonth = dtReportMonthYear.AddMonths(1).AddDays(-1)


            ' AnyDirectDistributionSites is evaluated again here and at the send step, so every
            ' decision uses a fresh call.
            If AnyDirectDistributionSites() Then
                '09/28/2016 - GetOneToOneReconciliationDirectDistData reads the Direct Distribution data for the month.

                ds = FoodInstrumentServices.GetOneToOneReconciliationDirectDistData(dtStartOfMonth, dtEndOfMonth)

                ' If nothing comes back or the first table is empty, dsForReport stays empty and
                ' the report is still sent with no rows. Tables(0) assumes the result holds at
                ' least one table.
                If (Not (ds Is Nothing)) AndAlso ds.Tables(0).Rows.Count > 0 Then
                    '09/18/2012 - Add code to the report
                    For Each drRow As DataRow In ds.Tables(0).Rows
                        ' NewRow gives a row with the typed table's schema. Columns are copied by
                        ' name, so a name missing on either side raises an error.
                        drNewReportRow = dsForReport.Tables(0).NewRow

                        drNewReportRow("ParticipationYearMonth") = drRow("ParticipationYearMonth")
                        drNewReportRow("ParticipationDate") = drRow("ParticipationDate")
                        drNewReportRow("SerialNo") = drRow("SerialNo")
                        drNewReportRow("PaidDate") = drRow("PaidDate")
                        drNewReportRow("PaidAmt") = drRow("PaidAmt")
                        drNewReportRow("ObligationAmt") = drRow("ObligationAmt")
                        drNewReportRow("Status") = drRow("Status")
                        drNewReportRow("StatusID") = drRow("StatusID")

                        drNewReportRow("IssuedDate") = drRow("IssuedDate")
                        drNewReportRow("VoidedDate") = drRow("VoidedDate")
                        drNewReportRow("LastUsedDate") = drRow("LastUsedDate")
                        drNewReportRow("ExpirationDate") = drRow("ExpirationDate")

                        ' Rows are added in the order the service returned them.
                        dsForReport.Tables(0).Rows.Add(drNewReportRow)

                    Next drRow

                End If
            Else
                ' On this path the service dataset goes to the report as is, and dsForReport stays
                ' unused.
                ds = FoodInstrumentServices.GetOneToOneReconciliationReportData(dtStartOfMonth, dtEndOfMonth)
            End If

            'Setting parameter values that would be passed to crystal reports
            rReportParameters = Array.CreateInstance(parReportParameter.GetType(), 4)

            ' Exactly four parameters in fixed slots 0 to 3. The .rpt file and the report
            ' definition look them up by these names.
            rReportParameters(0) = New ReportParameter()
            rReportParameters(0).Name = "RPTHEADING"
            rReportParameters(0).Value = GetReportHeading()

            rReportParameters(1) = New ReportParameter()
            rReportParameters(1).Name = "REPORTPERIOD"
            ' MonthName with False gives the full name, for example "Month of March 2016".
            rReportParameters(1).Value = "Month of " + MonthName(iMonth, False) + " " & iYear

            ' Add Logged in UserName as report Parameter
            rReportParameters(2) = New ReportParameter()
            rReportParameters(2).Name = "USERNAME"
            rReportParameters(2).Value = mUserName

            rReportParameters(3) = New ReportParameter()
            rReportParameters(3).Name = "ENDOFLISTING"
            rReportParameters(3).Value = "Y"

            ' Non direct distribution output goes through report definition objects. If the
            ' destination matches none of the three options, nothing is sent.
            If Not AnyDirectDistributionSites() Then
                If oReportDialog.ReportDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter( _
                        New OneToOneReconciliationReportDefinition(ds, rReportParameters), _
                        Settings.PrinterType.RptReportPrinter, 1, _
                        PaperOrientation.DMORIENT_PORTRAIT, DuplexSetting.DMDUP_SIMPLEX)
                ElseIf oReportDialog.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(New OneToOneReconciliationReportDefinition(ds, rReportParameters), OutputFileFormat.CrystalReport, Nothing)
                ElseIf oReportDialog.ReportDestination = OutputDestination.Viewer Then
                    '09/14/2017 - Changes made as part of single page print enhancement
                    ReportManager.SendReportToViewer(New OneToOneReconciliationReportDefinition(ds, rReportParameters), _
                                                     Settings.PrinterType.RptReportPrinter, 1, PaperOrientation.DMORIENT_PORTRAIT, False)
                End If
            Else
                ' Direct distribution output passes the typed dataset, the parameters and the .rpt
                ' path straight to ReportManager.
                If oReportDialog.ReportDestination = OutputDestination.Printer Then
                    ReportManager.SendReportToPrinter(dsForReport, _
                        rReportParameters, strReportFile, WIC.Shared.Settings.PrinterType.RptReportPrinter, 1, WIC.Reporting.PaperOrientation.DMORIENT_PORTRAIT, WIC.Reporting.DuplexSetting.DMDUP_SIMPLEX)
                ElseIf oReportDialog.ReportDestination = OutputDestination.File Then
                    ReportManager.SendReportToFile(dsForReport, rReportParameters, strReportFile, WIC.Reporting.OutputFileFormat.CrystalReport, "")
                ElseIf oReportDialog.ReportDestination = OutputDestination.Viewer Then
                    ' This overload takes the viewer window title explicitly.
                    ReportManager.SendReportToViewer(dsForReport, rReportParameters, strReportFile, WIC.Shared.Settings.PrinterType.RptReportPrinter, "One to One Reconciliation Report - Direct Distribution", 1, WIC.Reporting.PaperOrientation.DMORIENT_PORTRAIT, False)
                End If
            End If
        End If
        End Using


    End Sub


    ''' <summary>
    ''' Loads BMI data as XML for a fixed argument, parses it into the typed dataset and shows it in
    ''' the viewer in landscape. No dialog is shown, so period and destination are always the same.
    ''' </summary>
    Private Sub GenerateBMIReport()

        Dim strReportFile As String = String.Empty
        strReportFile = AppDomain.CurrentDomain.BaseDirectory() & "..\Reports\WeightStatusBMI.rpt"
        Dim ds As New dsWeightStatusBMIData
        Dim xml As String = String.Empty


        xml = ParticipantServices.LoadBMI("201202")

        Dim dst As New DataSetTranslator
        ' DataSetTranslator examines the returned XML before it is parsed.
        dst.CheckForException(xml)

        Dim sr As New System.IO.StringReader(xml)
        ' ReadXml loads the XML into the typed dataset's tables, so element names must match its
        ' schema.
        ds.ReadXml(sr)

        Dim param As New ReportParameter()
        Dim reportparameters() As ReportParameter = Array.CreateInstance(param.GetType(), 2)


        reportparameters(0) = New ReportParameter()
        reportparameters(0).Name = "parReportHeading"
        reportparameters(0).Value = GetReportHeading()

        reportparameters(1) = New ReportParameter()
        reportparameters(1).Name = "parReportingMonth"
        '05/03/2012 - Static text for Report month
        reportparameters(1).Value = "February 2012"

        ' One copy, landscape, sent to the viewer only.
        ReportManager.SendReportToViewer(ds, reportparameters, strReportFile, WIC.Shared.Settings.PrinterType.RptReportPrinter, "BMI Report - Weight status of women and children >2 years by Grantee and local Agency", 1, WIC.Reporting.PaperOrientation.DMORIENT_LANDSCAPE, False)

    End Sub


    Private Sub GenerateMidCertificationAssessmentReport()
        ' The dialog and reporting are handled by ParticipantReportDialogs, which gets this form's
        ' icon and the report type value.
        ParticipantReportDialogs.GenerateMidCertificationAssessmentReport(Me.Icon, CrystalReportTypeEnum.CROneToOneParticipation)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' When the form is shown with ShowDialog, setting DialogResult closes it and returns
        ' Cancel to the caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
