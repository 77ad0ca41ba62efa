' Produces the unduplicated reported participation report, taking its name, ID, description and
' report path from one shared UnduplicatedReportedParticipants instance. The dialog caps the month
' at ProcessControl.CurrentMonthEndDate and offers a spreadsheet destination. OnCreateReport calls
' GetReportData, which maps the report-by choice and strips agency codes from the clinic list
' before querying the participant services agent. It then either writes an Excel file chosen by
' the user or sends the data and parameters to a PDF file, printer or viewer.
Imports WIC.Common

Imports WIC.Reporting
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports System.Windows.Forms
Imports WIC.Participant

Public Class UndupReportedPartInvoker
  Inherits WIC.Windows.Reporting.ReportInvoker

  Private Const RPT_HELP_TOPIC As String = "SO/generate_unduplicated_reported_participation_bf_amt_ethnicity_race_cld035.htm"
  Private Const RPT_HELP_TOPIC_ID As String = ""
  ''' <summary>
  ''' Shared by all instances of the class. The constructor copies its report metadata, and
  ''' OnCreateReport reads its name, path, Excel headers and column formats.
  ''' </summary>
  Private Shared reportSupervisor As UnduplicatedReportedParticipants = New UnduplicatedReportedParticipants()


  Public Sub New(ByVal dialogIcon As System.Drawing.Icon)
    MyBase.New(CrystalReportTypeEnum.Other, dialogIcon)
    HelpTopicID = RPT_HELP_TOPIC_ID
    HelpKeyword = RPT_HELP_TOPIC
    ReportDescription = reportSupervisor.ReportDescription
    ReportID = reportSupervisor.ReportId
    ReportName = reportSupervisor.ReportName
    ReportPath = reportSupervisor.ReportPath

    With InterfaceStyle
      .ShowMonthYear = True
      .MaxDate = ProcessControl.CurrentMonthEndDate
      .ShowReportBy = True
      .ShowReportByState = True
      .ShowGranteeDropDown = True
      .ShowAgencyDropDown = True
      .ShowClinicListBox = True
      .ShowReportDestinationWithSpreadSheet = True
    End With
  End Sub

  Protected Overrides Function CreateDialog() As System.Windows.Forms.Form
    Dim dialog As System.Windows.Forms.Form = MyBase.CreateDialog
    ' Titles the dialog from the report name, so a ReportName of X gives "Generate X Report".
    dialog.Text = "Generate " & ReportName & " Report"
    Return dialog
  End Function

  ''' <summary>
  ''' A dialog of any other type yields Nothing instead of an exception, and OnCreateReport then
  ''' treats it as no data.
  ''' </summary>
  Protected Overrides Function GetReportData(ByVal ReportDialog As Form) As System.Data.DataSet
    Dim ds As DataSet = Nothing

    If TypeOf ReportDialog Is frmReportDialogBase Then
      Dim rpt As frmReportDialogBase = DirectCast(ReportDialog, frmReportDialogBase)
      Dim reportBy As UnduplicatedReportedParticipants.ReportByEnum
      Try
        ' AC maps to None. A value not listed here leaves reportBy at the enum's default.
        Select Case rpt.ReportBy
          Case StateOfficeReportEnum.ST : reportBy = UnduplicatedReportedParticipants.ReportByEnum.Statewide
          Case StateOfficeReportEnum.AC : reportBy = UnduplicatedReportedParticipants.ReportByEnum.None
          Case StateOfficeReportEnum.AG : reportBy = UnduplicatedReportedParticipants.ReportByEnum.Agency
          Case StateOfficeReportEnum.GT : reportBy = UnduplicatedReportedParticipants.ReportByEnum.Grantee
          Case StateOfficeReportEnum.LA : reportBy = UnduplicatedReportedParticipants.ReportByEnum.LocalAgency
        End Select

        ds = ServiceAgents.Instance.ParticipantServicesAgent.LoadUnduplicatedReportedParticipantData( _
                reportBy, _
                rpt.YearMonth, _
                rpt.GranteeIDs, _
                rpt.AgencyIDs, _
                StripAgencyFromClinics(rpt.ServiceSiteIDs))
      Catch
        Throw
      End Try
    End If

    Return ds
  End Function

  Protected Overrides Sub OnCreateReport(ByVal ReportDialog As System.Windows.Forms.Form)
    Me.ReportData = GetReportData(ReportDialog)

    ' A missing data set, no tables, or an empty first table all stop here with a warning message
    ' and no output.
    If ReportData Is Nothing OrElse ReportData.Tables.Count = 0 OrElse ReportData.Tables(0).Rows.Count = 0 Then
      MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.CPANotLoaded), MsgBoxStyle.Exclamation, ReportDialog.Text)
      Exit Sub
    End If

    Try
      Dim dlg As frmReportDialogBase = DirectCast(ReportDialog, frmReportDialogBase)

      Dim mthName As String
      ' Only the month matters: the fixed year just forms a valid date so the month name can be
      ' formatted, so month 3 gives March.
      Dim mthDate As DateTime = New DateTime(2000, CInt(dlg.Month), 1)
      mthName = mthDate.ToString("MMMM")

      If dlg.OutputDestination = WIC.Reporting.OutputDestination.App Then

        Dim eToE As New ExportToExcel

        With eToE
          .Reportname = reportSupervisor.ReportName
          .StaffMemberName = UserName
          .ReportLocation = StateName
          ' The same month name and dialog year build both this range and the one passed to
          ' SaveAsExcel, giving "Month of March" followed by the year.
          .DateRange = "Month of " + mthName + " " + dlg.Year
          .ReportID = ReportID
          .ReportFields = reportSupervisor.ExcelReportHeaders
        End With

        Dim saveFileDialog As New SaveFileDialog
        saveFileDialog.Filter = "Excel Worksheets|*.xls|All Files|*.*"
        saveFileDialog.DefaultExt = "xls"
        ' Cancelling the save dialog produces no file and no message.
        If saveFileDialog.ShowDialog = DialogResult.OK Then
          Dim fileName As String = saveFileDialog.FileName

          eToE.SaveAsExcel(ReportData, reportSupervisor.ReportName, ReportID, _
            Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, _
            reportSupervisor.ExcelReportHeaders, StateName, UserName, _
            reportSupervisor.ExcelColumnFormats, "Month of " + mthName + " " + dlg.Year, fileName, "")
        End If

      Else
        ' prepare to send the report content to the Crystal runtime
        Dim rptParams As New List(Of ReportParameter)
        rptParams.Add(New ReportParameter("parReportHeading", WIC.LocalCache.BusinessRules.GetReportHeading))
        rptParams.Add(New ReportParameter("parReportingMonth", dlg.Month))
        ' The month name and dialog year joined by a space form the reporting month-year parameter
        ' shown on the Crystal report.
        rptParams.Add(New ReportParameter("parReportingMonthYear", _
          mthName + " " + dlg.Year))
        rptParams.Add(New ReportParameter("UserName", MyBase.UserName))
        rptParams.Add(New ReportParameter("parPCMonthEndDate", ProcessControl.CurrentMonthEndDate))

        ' Only PDF, Printer and Screen are handled, so any other destination sends nothing.
        ' Printer and viewer output are fixed to colour, one copy and landscape.
        Select Case dlg.OutputDestination
          Case WIC.Reporting.OutputDestination.FileFormatPDF
            ReportManager.SendReportToFile(ReportData, rptParams.ToArray, _
              reportSupervisor.ReportPath, OutputFileFormat.PortableDocFormat, _
              "")
          Case WIC.Reporting.OutputDestination.Printer
            ReportManager.SendReportToPrinter(ReportData, rptParams.ToArray, _
              reportSupervisor.ReportPath, _
              WIC.Shared.Settings.PrinterType.Color, _
              1, _
              WIC.Reporting.PaperOrientation.Landscape, _
              WIC.Reporting.DuplexSetting.None)
          Case WIC.Reporting.OutputDestination.Screen
            ReportManager.SendReportToViewer(ReportData, rptParams.ToArray, _
              reportSupervisor.ReportPath, _
              WIC.Shared.Settings.PrinterType.Color, _
              reportSupervisor.ReportName, _
              1, _
              WIC.Reporting.PaperOrientation.Landscape, _
              False)
        End Select


      End If

    Catch
      Throw
    End Try

  End Sub

  ''' <summary>
  ''' Turns CR-separated agency,clinic pairs into a comma list of clinic codes. Each code is trimmed
  ''' and left-padded with spaces to three characters, and longer codes keep only their last three.
  ''' For example, "10,7" CR "10,045" gives "  7,045". Null or empty input returns an empty string.
  ''' </summary>
  Private Shared Function StripAgencyFromClinics(ByVal agencyClinicIdList As String) As String
    Dim retVal As String
    Dim sPair As String
    Dim sPairs() As String

    If agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0 Then Return String.Empty

    Dim sb As New StringBuilder

    For Each sPair In agencyClinicIdList.Split(CChar(vbCr))
      sPairs = sPair.Split(","c)
      sb.Append("," & Microsoft.VisualBasic.Right("   " & sPairs(1).Trim, 3))
    Next
    ' Drops the leading comma that the first append added.
    If sb.Length > 0 Then
      retVal = sb.ToString.Substring(1)
    Else
      retVal = String.Empty
    End If

    Return retVal
  End Function
End Class
