' Builds two state-office reports from what the user picks in a modal dialog: a migrant enrollment
' or participation report, and a redeemed participation report. Each method shows its dialog and,
' only on OK, asks the caseload service for the chosen period's data. It turns the returned XML
' into report data, fills a named parameter array and hands both to ReportManager for the printer,
' a file or the viewer. The migrant report passes a report definition built from a collection,
' while the redeemed report passes a typed DataSet with a report file path. The redeemed report
' also works out which months of an October-to-September span are closed out and sends one flag
' per month.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Reporting
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Windows.Reporting

Partial Public Class frmStateOfficeReportList
  Inherits DRALENIA.BPDS.Windows.Forms.Form

  ''' <summary>
  ''' Runs the migrant report for enrollment (True) or participation (False). The flag picks the
  ''' dialog title, help page and report name text, and it is passed to the service query and as the
  ''' ISENROLLMENT parameter.
  ''' </summary>
  Private Sub GenerateMigrantReport(ByVal isEnrollment As Boolean)

    'create instance of report dialog form
    Dim dlg As New frmReportDialogWithReportByAgency()
    Dim iMonth As Integer
    Dim iYear As Integer
    Dim parmTemp As New ReportParameter
    Dim xlateTemp As Translator
    Dim objReportTypeItems As MigrantReportListItems
    Dim parms() As ReportParameter
    Dim reportType As Integer

    xlateTemp = New Translator

    'setup instance
    dlg.Text = CStr(IIf(isEnrollment, MigrantDialogTitle, MigrantParticipationReportTitle))
    If isEnrollment = True Then
      dlg.HelpProvider = "SO\Generate_Migrant_Enrollment_Report_SCREEN.htm"
      dlg.IngoreAllOption = True
    Else
      dlg.HelpProvider = "SO\Generate_Migrant_Participation_Report_SCREEN.htm"
    End If

    dlg.HelpNameSpace = HelpIntegration.GetHelpPath

    objReportTypeItems = New MigrantReportListItems()
    'centers don't submit reports for incomplete months
    dlg.LessThanOrEqualPCCurrentYear = True

    Try
      'display report dialog and wait for user to input query params
      If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
        With dlg

          ' Maps the dialog's enum to the integer code the service takes: 0, 1 or 3. Any other
          ' value leaves reportType at its Integer default of 0, so it queries the same way as all
          ' agencies.
          If dlg.ReportType = StateOfficeReportEnum.TotalAllAgencies Then
            reportType = 0
          ElseIf dlg.ReportType = StateOfficeReportEnum.TotalByAgency Then
            reportType = 1
          ElseIf dlg.ReportType = StateOfficeReportEnum.ReportingVendor Then
            reportType = 3
          End If


          Dim strResults As String = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.GetMigrantReportItems _
                                        (.AgencyId, .SelectedMonth, .SelectedYear, reportType, isEnrollment)
          ' Fills objReportTypeItems in place from the XML, so this one collection instance feeds
          ' whichever report definition is built below.
          xlateTemp.fromXML(strResults, CType(objReportTypeItems, DRALENIA.BPDS.BusinessObjectCollection))

        End With

        ' ReDim with bound 5 gives six slots, indexes 0 through 5, one per parameter assigned
        ' below; adding a parameter needs a larger bound.
        ReDim parms(5)

        parms(0) = New ReportParameter
        parms(0).Name = "RPTHEADING"
        parms(0).Value = BusinessRules.GetReportHeading()


        iMonth = dlg.SelectedMonth
        iYear = dlg.SelectedYear

        parms(1) = New ReportParameter
        parms(1).Name = "REPORTPERIOD"
        ' MonthName with False gives the full month name, so month 3 yields "March" followed by a
        ' space and the selected year.
        parms(1).Value = CStr(MonthName(iMonth, False).ToString + " " + iYear.ToString)

        parms(2) = New ReportParameter
        parms(2).Name = "REPORTBY"
        parms(2).Value = dlg.ReportType

        parms(3) = New ReportParameter
        parms(3).Name = "parReportName"
        parms(3).Value = IIf(isEnrollment, MigrantEnrollmentText, MigrantParticipationText)

        parms(4) = New ReportParameter
        parms(4).Name = "USERNAME"
        parms(4).Value = mUserName

        parms(5) = New ReportParameter
        parms(5).Name = "ISENROLLMENT"
        parms(5).Value = isEnrollment

        ' Only these three destinations produce output; any other value ends the method without a
        ' report and without an error.
        If dlg.OutputDestination = OutputDestination.Printer Then
          'send report to printer
          ReportManager.SendReportToPrinter(New MigrantReportDefinition(objReportTypeItems, parms), [Shared].Settings.PrinterType.Laser)
        ElseIf dlg.OutputDestination = OutputDestination.File Then
          'send report to file
          ReportManager.SendReportToFile(New MigrantReportDefinition(objReportTypeItems, parms), OutputFileFormat.Excel)
        ElseIf dlg.OutputDestination = OutputDestination.Viewer Then
          ReportManager.SendReportToViewer(New MigrantReportDefinition(objReportTypeItems, parms), [Shared].Settings.PrinterType.Laser)
        End If
      End If
    Catch ex As Exception
      Throw ex
    Finally
      ' Finally runs whether or not the dialog was accepted, so parms may never have been
      ' assigned; setting it to Nothing then changes nothing.
      parms = Nothing
      objReportTypeItems = Nothing
    End Try
  End Sub
  ''' <summary>
  ''' Unlike the migrant report, this method has no Try block, so service, XML and report errors go
  ''' straight to the caller.
  ''' </summary>
  Private Sub GenerateRedeemedParticipationReport()

    Dim dlg As New frmReportDialogWithMonthYear()
    Dim parmTemp As New ReportParameter
    Dim strReportName As String
    Dim StrXml As String
    Dim parmArray() As ReportParameter
    Dim dsReturnData As dsrptdParticipationWicUnDupli

    ' The report file is located relative to the application base directory, in a Reports folder
    ' one level up; a different install layout changes this path.
    strReportName = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\" & _
                    "ReportedParticipationWICMonthlyUnduplicated" & ".rpt"
    dlg.Text = RedeemedParticipationFormTitle

    dlg.LessThanOrEqualPCCurrentYear = True

    dlg.HelpNameSpace = HelpIntegration.GetHelpPath

    dlg.HelpProvider = "SO\Generate_Redeemed_Participation_WIC_-_Monthly_Unduplicated_Report_SCREEN.htm"

    ' All twelve close-out flags start at "N" because the loop below only ever sets "Y"; months it
    ' skips keep "N" when they are read back for parameters 7 to 18.
    dlg.IsJanCo = "N"
    dlg.IsFebCo = "N"
    dlg.IsMarCo = "N"
    dlg.IsAprCo = "N"
    dlg.IsMayCo = "N"
    dlg.IsJunCo = "N"
    dlg.IsJulCo = "N"
    dlg.IsAugCo = "N"
    dlg.IsSepCo = "N"
    dlg.IsOctCo = "N"
    dlg.IsNovCo = "N"
    dlg.IsDecCo = "N"

    If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
      Dim ReportCCYYMM As String
      Dim CloseOutMoth_CCYYMM As String
      Dim Curr_CCYYMM As String
      Dim du As Integer
      Dim strReturnData As String

      ReportCCYYMM = dlg.FederalStartCCYM
      CloseOutMoth_CCYYMM = dlg.Curr_CCYYMM
      ' Plain string concatenation of the dialog's Year and then Month; whether the month is
      ' zero-padded depends on what dlg.Month returns.
      Curr_CCYYMM = dlg.Year & dlg.Month
      du = 0

      strReturnData = String.Empty
      strReturnData = WIC.ServiceAgents.ServiceInstance.CaseLoadServices.LoadRptdParticipationWicUnDuplicated _
                          (dlg.Month, dlg.Year, False)

      Dim dsDtTran As New DataSetTranslator
      ' The raw service string goes through CheckForException before ReadXml, so an error response
      ' is handled there rather than parsed as data.
      dsDtTran.CheckForException(strReturnData)
      Dim sr As New System.IO.StringReader(strReturnData)
      dsReturnData = New dsrptdParticipationWicUnDupli
      dsReturnData.ReadXml(sr)

      ' Nineteen slots, indexes 0 to 18: six fixed parameters, the close-out month count, then
      ' twelve monthly flags.
      ReDim parmArray(18)

      parmArray(0) = New ReportParameter
      parmArray(0).Name = "parReportHeading"
      parmArray(0).Value = BusinessRules.GetReportHeading()

      parmArray(1) = New ReportParameter
      parmArray(1).Name = "parReportName"
      parmArray(1).Value = RedeemedParticipation

      parmArray(2) = New ReportParameter
      parmArray(2).Name = "parReportName2"
      parmArray(2).Value = "WIC"

      parmArray(3) = New ReportParameter
      parmArray(3).Name = "parReportMonth"
      parmArray(3).Value = Curr_CCYYMM

      parmArray(4) = New ReportParameter
      parmArray(4).Name = "parFiscalYearStart"
      ' The value 10 agrees with the loop below, which treats October as the first month of the
      ' span.
      parmArray(4).Value = 10

      parmArray(5) = New ReportParameter
      parmArray(5).Name = "USERNAME"
      parmArray(5).Value = mUserName

      Dim aCCYM As String
      Dim aIdx As Integer = 1
      Do While aIdx <= 12

        ' Builds a CCYYMM value for month aIdx. Months 10 to 12 use the first four characters of
        ' ReportCCYYMM as the year, and months 1 to 9 use that year plus one, since + converts the
        ' string numerically. With year CCYY, aIdx 11 gives CCYY followed by "11", and aIdx 3
        ' gives CCYY+1 followed by "03", so the twelve values run October through September.
        aCCYM = IIf(aIdx > 9, Strings.Left(ReportCCYYMM, 4), Strings.Left(ReportCCYYMM, 4) + 1) & CStr(aIdx).PadLeft(2, "0"c)

        ' Comparing CCYYMM as integers orders months chronologically. A month counts only if it is
        ' at or before both the dialog's close-out month and its report month.
        If CInt(aCCYM) <= CInt(dlg.CloseOutMothCCYYMM) AndAlso _
           CInt(aCCYM) <= CInt(dlg.ReportCCYM) Then

          ' du ends as the number of qualifying months, 0 to 12, which is sent as
          ' NumCloseOutMonths.
          du = du + 1

          ' Characters 5 and 6 of aCCYM are the two-digit month, which chooses the flag to set on
          ' the dialog object; the dialog is reused here as the holder for these values after it
          ' closes.
          If Mid(aCCYM, 5, 2) = "01" Then
            dlg.IsJanCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "02" Then
            dlg.IsFebCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "03" Then
            dlg.IsMarCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "04" Then
            dlg.IsAprCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "05" Then
            dlg.IsMayCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "06" Then
            dlg.IsJunCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "07" Then
            dlg.IsJulCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "08" Then
            dlg.IsAugCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "09" Then
            dlg.IsSepCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "10" Then
            dlg.IsOctCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "11" Then
            dlg.IsNovCo = "Y"
          ElseIf Mid(aCCYM, 5, 2) = "12" Then
            dlg.IsDecCo = "Y"
          End If
        Else
          du = du + 0
        End If
        aIdx = aIdx + 1
      Loop

      parmArray(6) = New ReportParameter
      parmArray(6).Name = "NumCloseOutMonths"
      parmArray(6).Value = du

      parmArray(7) = New ReportParameter
      ' The flags are sent in October-to-September order, matching the loop's year split; each
      ' name has to match a parameter in the report file.
      parmArray(7).Name = "IsOctCO"
      parmArray(7).Value = dlg.IsOctCo

      parmArray(8) = New ReportParameter
      parmArray(8).Name = "IsNovCO"
      parmArray(8).Value = dlg.IsNovCo

      parmArray(9) = New ReportParameter
      parmArray(9).Name = "IsDecCO"
      parmArray(9).Value = dlg.IsDecCo

      parmArray(10) = New ReportParameter
      parmArray(10).Name = "IsJanCO"
      parmArray(10).Value = dlg.IsJanCo

      parmArray(11) = New ReportParameter
      parmArray(11).Name = "IsFebCO"
      parmArray(11).Value = dlg.IsFebCo

      parmArray(12) = New ReportParameter
      parmArray(12).Name = "IsMarCO"
      parmArray(12).Value = dlg.IsMarCo

      parmArray(13) = New ReportParameter
      parmArray(13).Name = "IsAprCO"
      parmArray(13).Value = dlg.IsAprCo

      parmArray(14) = New ReportParameter
      parmArray(14).Name = "IsMayCO"
      parmArray(14).Value = dlg.IsMayCo

      parmArray(15) = New ReportParameter
      parmArray(15).Name = "IsJunCO"
      parmArray(15).Value = dlg.IsJunCo

      parmArray(16) = New ReportParameter
      parmArray(16).Name = "IsJulCO"
      parmArray(16).Value = dlg.IsJulCo

      parmArray(17) = New ReportParameter
      parmArray(17).Name = "IsAugCO"
      parmArray(17).Value = dlg.IsAugCo

      parmArray(18) = New ReportParameter
      parmArray(18).Name = "IsSepCO"
      parmArray(18).Value = dlg.IsSepCo

      ' The printer, file and viewer branches mirror the migrant method, but any other destination
      ' still produces output: it writes to a file with a different format code than the explicit
      ' File branch.
      If dlg.ReportDestination = OutputDestination.Printer Then
        'send report to Printer
        ReportManager.SendReportToPrinter(dsReturnData, parmArray, strReportName, [Shared].Settings.PrinterType.Laser)
      ElseIf dlg.ReportDestination = OutputDestination.File Then
        'send report to File
        ReportManager.SendReportToFile(dsReturnData, parmArray, strReportName, 5)
      ElseIf dlg.ReportDestination = OutputDestination.Viewer Then
        'send report to Viewer
        ReportManager.SendReportToViewer(dsReturnData, parmArray, strReportName, _
                                         [Shared].Settings.PrinterType.Laser, "Reported Participation WIC- Monthly Undplicated", 1, 2, False)
      Else
        'send report to File
        ReportManager.SendReportToFile _
            (dsReturnData, parmArray, strReportName, _
            4)
      End If

    End If

  End Sub

End Class
