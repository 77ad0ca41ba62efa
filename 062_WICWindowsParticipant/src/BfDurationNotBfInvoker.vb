' Builds the no-longer-breastfeeding duration report for one calendar month and sends it to a PDF
' file, a printer, the report viewer or an Excel workbook. The month and year come either from the
' base class's dialog through OnCreateReport or from the public OutputReport overload. That
' overload also forces the local data path, sets the layout and file path, and leaves the
' constructor defaults for grouping, ids and destination. Both paths end in the private
' OutputReport, which runs dbo.BFDurationNotBF with the first day of that month, builds the report
' parameters from the fields and dispatches on ReportDestination.
Imports System.Drawing
Imports System.Text
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Shared.Settings
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports Excel = Microsoft.Office.Interop.Excel

Public Class BfDurationNotBfInvoker
    Inherits ReportInvoker

    Private Const RPT_DESC As String = "Analysis of breastfeeding duration for participants who have stopped breastfeeding."
    Private Const RPT_NAME As String = "Breastfeeding Duration - No Longer Breastfeeding"
    ''' <summary>
    ''' Relative to the application base directory; ReportPath picks Std when IsContentStandard is
    ''' True and Health otherwise.
    ''' </summary>
    Private Const RPT_PATH_HEALTH As String = "..\Reports\BFDurationNotBFHealth.rpt"
    Private Const RPT_PATH_STD As String = "..\Reports\BFDurationNotBFStd.rpt"
    ''' <summary>
    ''' Receives four parameters from OutputReport: the month start and the grantee, agency and
    ''' clinic filters, with no end date.
    ''' </summary>
    Private Const RPT_SPROC As String = "dbo.BFDurationNotBF"

    Private Const RPT_HELP_TOPIC As String = "Common/pl_generate_breastfeeding_duration_no_longer_breastfeeding_report.htm"
    Private Const RPT_HELP_TOPIC_ID As String = ""

    Private mAgencyId As String
   Private mClinicKeys As String
   Private mForceLocal As Boolean
    ''' <summary>
    ''' Filled from the dialog's grantee text by implicit conversion; an empty selection becomes 0.
    ''' </summary>
    Private mGranteeId As Integer
    Private mIncludeAgency As Boolean
    Private mIncludeClinic As Boolean
    Private mIncludeGrantee As Boolean
    Private mIncludeState As Boolean
    Private mIsClinic As Boolean
    Private mIsContentStandard As Boolean
    ''' <summary>
    ''' Month is 1 to 12 and is paired with mReportYear; both must be set before ReportStartDate is
    ''' read, since a zero month or year makes New Date throw.
    ''' </summary>
    Private mReportMonth As Integer
   Private mReportDestination As OutputDestination
   Private mReportFilePath As String
   Private mReportYear As Integer


    ''' <summary>
    ''' Nothing until the userId constructor sets it, so UserName falls back to the base value.
    ''' </summary>
    Private mUserName As String

    ''' <summary>
    ''' The user printed through parUserId: the id given to the constructor without the dialog,
    ''' otherwise the name of the user logged on.
    ''' </summary>
    Public Shadows Property UserName() As String
        Get
            ' Shadows, not Overrides: a ReportInvoker reference reads the base UserName, while
            ' OutputReport reads this one, so parUserId and the Excel export show the stored id.
            If mUserName IsNot Nothing Then Return mUserName
            Return MyBase.UserName
        End Get
        Set(ByVal value As String)
            mUserName = value
        End Set
    End Property

   ''' <summary>
   ''' Uses the icon constructor with no icon and IsClinic False, then stores the id that UserName
   ''' returns; this pairs with the public OutputReport overload.
   ''' </summary>
   Public Sub New(ByVal userId As String)
      Me.new(Nothing, False)
      UserName = userId
   End Sub


   Public Sub New(ByVal dialogIcon As Icon, Optional isClinic As Boolean = False)
      MyBase.New(CrystalReportTypeEnum.WraparoundQuarter, dialogIcon, Not (dialogIcon Is Nothing))

      ' Defaults kept by the public OutputReport overload: every grouping on except grantee, which
      ' follows the business rule, and a PDF file destination.
      mForceLocal = False
      mIncludeAgency = True
      mIncludeClinic = True
      mIncludeGrantee = WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled
      mIncludeState = True
      mIsContentStandard = True
      mReportDestination = OutputDestination.File
      mReportFilePath = ""

      Me.IsClinic = isClinic
      HelpTopicID = RPT_HELP_TOPIC_ID
      HelpKeyword = RPT_HELP_TOPIC
      With InterfaceStyle
         ' A month-and-year picker rather than a range; OnCreateReport reads back Month and Year.
         .ShowMonthYear = True
         .ShowDetailSummary = True
         .ShowClinicListBox = True
         ' OnCreateReport sets IsContentStandard only when GenericRadioButtonIndex is 1; any other
         ' index gives the Healthy People Goals layout.
         .GenericRadioButtons = New String() {"Report Content", "Standard", "Healthy People Goals"}
         .ShowReportDestinationWithRawData = True
          ' Clinic users stay on their own agency; others get the report-by choices and the
          ' grantee and agency pickers read back by OnCreateReport.
          If isClinic Then
              .UseCurrentAgency = True
          Else
              .ShowReportBy = True
              .ShowReportByState = True
              .ShowGranteeDropDown = True
              .ShowAgencyDropDown = True
          End If

      End With
   End Sub
    ''' <summary>
    ''' The private properties below are plain wrappers over their m-fields; ReportStartDate,
    ''' ReportName2, ReportIdentifier and ReportPath compute their values.
    ''' </summary>
    Private Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Private Property ClinicKeys() As String
       Get
          Return mClinicKeys
       End Get
       Set(ByVal value As String)
          mClinicKeys = value
       End Set
    End Property

    Private Property ForceLocal() As Boolean
        Get
            Return mForceLocal
        End Get
        Set(ByVal value As Boolean)
            mForceLocal = value
        End Set
    End Property

   Private Property GranteeId() As Integer
      Get
         Return mGranteeId
      End Get
      Set(ByVal value As Integer)
         mGranteeId = value
      End Set
   End Property

   Private Property IncludeAgency() As Boolean
      Get
         Return mIncludeAgency
      End Get
      Set(ByVal value As Boolean)
         mIncludeAgency = value
      End Set
   End Property


   Private Property IncludeClinic() As Boolean
      Get
         Return mIncludeClinic
      End Get
      Set(ByVal value As Boolean)
         mIncludeClinic = value
      End Set
   End Property


   Private Property IncludeGrantee() As Boolean
      Get
         Return mIncludeGrantee
      End Get
      Set(ByVal value As Boolean)
         mIncludeGrantee = value
      End Set
   End Property


   Private Property IncludeState() As Boolean
      Get
         Return mIncludeState
      End Get
      Set(ByVal value As Boolean)
         mIncludeState = value
      End Set
   End Property
   ''' <summary>
   ''' Public so callers can set clinic mode after construction; OnCreateReport reads it to pick the
   ''' grouping flags.
   ''' </summary>
   Property IsClinic() As Boolean
      Get
         Return mIsClinic
      End Get
      Set(ByVal value As Boolean)
         mIsClinic = value
      End Set
   End Property
   Private Property IsContentStandard() As Boolean
      Get
         Return mIsContentStandard
      End Get
      Set(ByVal value As Boolean)
         mIsContentStandard = value
      End Set
   End Property
   ''' <summary>
   ''' The getter always returns RPT_DESC; the setter forwards to the base without changing what
   ''' this returns.
   ''' </summary>
   Public Overrides Property ReportDescription() As String
      Get
         Return RPT_DESC
      End Get
      Set(ByVal value As String)
         MyBase.ReportDescription = value
      End Set
   End Property
   Private Property ReportDestination() As OutputDestination
      Get
         Return mReportDestination
      End Get
      Set(ByVal value As OutputDestination)
         mReportDestination = value
      End Set
   End Property
   Private Property ReportFilePath() As String
      Get
         Return mReportFilePath
      End Get
      Set(ByVal value As String)
         mReportFilePath = value
      End Set
   End Property
   Public Overrides ReadOnly Property ReportGroup() As String
      Get
         Return "Operations Reports"
      End Get
   End Property
    ''' <summary>
    ''' OPR033 for standard content and OPR034 for Healthy People Goals; sent as parReportId and to
    ''' the Excel export.
    ''' </summary>
    Private ReadOnly Property ReportIdentifier() As String
        Get
            Return IIf(IsContentStandard, "OPR033", "OPR034")
        End Get
    End Property

    Private Property ReportMonth() As Integer
        Get
            Return mReportMonth
        End Get
        Set(ByVal value As Integer)
            mReportMonth = value
        End Set
    End Property

   ''' <summary>
   ''' Like ReportDescription, this returns RPT_NAME whatever was set.
   ''' </summary>
   Public Overrides Property ReportName() As String
      Get
         Return RPT_NAME
      End Get
      Set(ByVal value As String)
         MyBase.ReportName = value
      End Set
   End Property
    ''' <summary>
    ''' Subtitle "Month of &lt;month name&gt; &lt;year&gt;", with the year padded to four digits and
    ''' the month name from the current culture.
    ''' </summary>
    Private ReadOnly Property ReportName2() As String
        Get
            Return "Month of " & ReportStartDate.ToString("MMMM") & " " & ReportYear.ToString("0000")
        End Get
    End Property
   ''' <summary>
   ''' Combines the application base directory with the ..\Reports path chosen by IsContentStandard;
   ''' the setter does not change the getter.
   ''' </summary>
   Public Overrides Property ReportPath() As String
      Get
         Return System.IO.Path.Combine(
            AppDomain.CurrentDomain.BaseDirectory, IIf(IsContentStandard, RPT_PATH_STD, RPT_PATH_HEALTH))
      End Get
      Set(ByVal value As String)
         MyBase.ReportPath = value
      End Set
   End Property

   ''' <summary>
   ''' The first day of the chosen month, rebuilt on each read; ReportYear must be 1 to 9999 and
   ''' ReportMonth 1 to 12, otherwise New Date throws ArgumentOutOfRangeException.
   ''' </summary>
   Private ReadOnly Property ReportStartDate() As Date
      Get
         Dim firstOfMonth As Date = New Date(ReportYear, ReportMonth, 1)
         Return firstOfMonth
      End Get
   End Property
   Private Property ReportYear() As Integer
      Get
         Return mReportYear
      End Get
      Set(ByVal value As Integer)
         mReportYear = value
      End Set
   End Property

   ''' <summary>
   ''' Titles the base dialog "Generate Breastfeeding Duration - No Longer Breastfeeding Report".
   ''' </summary>
   Protected Overrides Function CreateDialog() As System.Windows.Forms.Form
      Dim ReportDialog As System.Windows.Forms.Form = MyBase.CreateDialog()
      ReportDialog.Text = "Generate " & ReportName & " Report"
      Return ReportDialog
   End Function


   ''' <summary>
   ''' Reads the dialog from CreateDialog, which must be a frmReportDialogBase for the cast to
   ''' succeed, copies its choices into the fields and runs OutputReport.
   ''' </summary>
   Protected Overrides Sub OnCreateReport(ByVal ReportDialog As System.Windows.Forms.Form)
      Dim InputForm As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
      ' An empty grantee selection is sent as 0.
      GranteeId = IIf(InputForm.GranteeIDs.Length = 0, "0", InputForm.GranteeIDs)
      AgencyId = InputForm.AgencyIDs
      ClinicKeys = ToClinicList(InputForm.ServiceSiteIDs)
      ' Only the literal "Summary" selects summary; unlike the currently-breastfeeding report,
      ' this value goes to parIsSummary unchanged.
      IsSummary = InputForm.ReportTypeDetailOrSummary = "Summary"
      IsContentStandard = InputForm.GenericRadioButtonIndex = 1
      ReportDestination = InputForm.OutputDestination
      ' No day is taken; ReportStartDate always uses the first of this month.
      ReportMonth = InputForm.Month
      ReportYear = InputForm.Year

      ' Clinic mode groups by clinic only; otherwise the flag matching ReportBy is True and the
      ' others False, and all are False if ReportBy is none of the four.
      If IsClinic Then
          IncludeAgency = False
          IncludeClinic = True
          IncludeGrantee = False
          IncludeState = False
      Else
         IncludeState = (InputForm.ReportBy = StateOfficeReportEnum.State)
         IncludeGrantee = (InputForm.ReportBy = StateOfficeReportEnum.Grantee)
         IncludeAgency = (InputForm.ReportBy = StateOfficeReportEnum.Agency)
         IncludeClinic = (InputForm.ReportBy = StateOfficeReportEnum.Clinic)
      End If
      OutputReport()
   End Sub


   ''' <summary>
   ''' Runs the procedure with the current fields and renders the result to ReportDestination; the
   ''' month and year must already be set.
   ''' </summary>
   Private Sub OutputReport()

      Try
         ' Create the parameters that the stored procedure expects
         Dim parameters As New List(Of String())
         Dim parameter() As String

         ' Each entry is four strings: the name, a number, a third value and the value; the month
         ' start goes as yyyy-MM-dd text and the Integer grantee id as text.
         parameter = New String() {"@startDate", 31, String.Empty, ReportStartDate.ToString("yyyy-MM-dd")}
         parameters.Add(parameter)
         parameter = New String() {"@granteeId", 8, String.Empty, GranteeId}
         parameters.Add(parameter)
         parameter = New String() {"@agencyId", 22, "3", AgencyId}
         parameters.Add(parameter)
         parameter = New String() {"@clinicKeyList", 22, "8000", ClinicKeys}
         parameters.Add(parameter)

         ' A fresh typed DataSet on each run, filled in place by GetSprocDataSet; ForceLocal is
         ' True only on the public overload path.
         Dim ds As New dsBFDurationNotBF
         WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, RPT_SPROC, parameters.ToArray, ForceLocal)
         Dim stateName As String = WIC.LocalCache.BusinessRules.GetReportHeading
         ' Create and setup report parameters
         Dim reportParameters As List(Of ReportParameter) = New List(Of ReportParameter)
         reportParameters.Add(New ReportParameter("parIncludeAgency", IncludeAgency))
         reportParameters.Add(New ReportParameter("parIncludeClinic", IncludeClinic))
         reportParameters.Add(New ReportParameter("parIncludeGrantee", IncludeGrantee))
         reportParameters.Add(New ReportParameter("parIncludeState", IncludeState))
         reportParameters.Add(New ReportParameter("parIsSummary", IsSummary))
         reportParameters.Add(New ReportParameter("parReportId", ReportIdentifier))
         reportParameters.Add(New ReportParameter("parReportName", ReportName))
         reportParameters.Add(New ReportParameter("parReportName2", reportName2))
         reportParameters.Add(New ReportParameter("parStateName", stateName))
         reportParameters.Add(New ReportParameter("parUserId", UserName))

         ' RawData exports ds straight to Excel without reportParameters; the other cases render
         ' the .rpt from ReportPath with them.
         Select Case ReportDestination
            Case OutputDestination.RawData
               ' Fifteen headers, indexes 0 to 14, passed in order to SaveAsExcel; the last two
               ' describe when breastfeeding stopped.
               Dim ab(14) As String
               ab(0) = "Grantee ID"
               ab(1) = "Grantee Name"
               ab(2) = "Agency ID"
               ab(3) = "Agency Name"
               ab(4) = "Clinic ID"
               ab(5) = "Clinic Name"
               ab(6) = "State WIC ID"
               ab(7) = "Ethnicity Code"
               ab(8) = "Ethnicity"
               ab(9) = "Race/Ethnicity Code"
               ab(10) = "Race/Ethnicity"
               ab(11) = "Days Breastfed"
               ab(12) = "Ever Breastfed"
               ab(13) = "Stopped Breastfeeding"
               ab(14) = "Stopped Breastfeeding Before Certification"

               ' Columns C and E carry "@", Excel's text format, so agency and clinic ids stay
               ' text; the other columns have no format after the comma.
               Dim excelColumns(14) As String
               excelColumns(0) = "A:A,"
               excelColumns(1) = "B:B,"
               excelColumns(2) = "C:C,@"
               excelColumns(3) = "D:D,"
               excelColumns(4) = "E:E,@"
               excelColumns(5) = "F:F,"
               excelColumns(6) = "G:G,"
               excelColumns(7) = "H:H,"
               excelColumns(8) = "I:I,"
               excelColumns(9) = "J:J,"
               excelColumns(10) = "K:K,"
               excelColumns(11) = "L:L,"
               excelColumns(12) = "M:M,"
               excelColumns(13) = "N:N,"
               excelColumns(14) = "O:O,"

               Dim e As New ExportToExcel
               e.SaveAsExcel(ds, ReportName, ReportIdentifier, Excel.XlPageOrientation.xlLandscape, ab, stateName,
                             userName, excelColumns, ReportName2, "", "")

            Case OutputDestination.File
               ' Writes a PDF to ReportFilePath, which stays empty unless the public overload sets
               ' it.
               ReportManager.SendReportToFile(ds, reportParameters.ToArray, ReportPath,
                  OutputFileFormat.PortableDocFormatFile, ReportFilePath)

            Case OutputDestination.Printer
               ReportManager.SendReportToPrinter(ds, reportParameters.ToArray, ReportPath,
                  PrinterType.Laser, 1, PaperOrientation.LandScape, DuplexSetting.None)

            Case OutputDestination.Preview
               ReportManager.SendReportToViewer(ds, reportParameters.ToArray, ReportPath,
                  PrinterType.Laser, ReportName & " Report", 1, PaperOrientation.LandScape, False)
         End Select
      Catch
         Throw

      End Try


   End Sub

    ''' <summary>
    ''' Runs without the dialog: keeps only the year and month of startDate, forces the local data
    ''' path and sets the layout and file path. Grouping flags, destination and the grantee, agency
    ''' and clinic filters keep their constructor values, so the result is a PDF at reportFilePath.
    ''' </summary>
    Public Sub OutputReport(ByVal startDate As Date,
                            ByVal isContentStandard As Boolean, ByVal reportFilePath As String)

        ForceLocal = True
        ReportYear = startDate.Year
        ReportMonth = startDate.Month
        Me.IsContentStandard = isContentStandard
        Me.ReportFilePath = reportFilePath
        OutputReport()

    End Sub


    ''' <summary>
    ''' Turns CR-separated "id,id" lines into comma-joined six-character keys; each field is
    ''' trimmed, space-padded on the left and cut to its last three characters. For example "3,45"
    ''' gives "  3 45", and null or empty input gives an empty string.
    ''' </summary>
    Private Shared Function ToClinicList(ByVal agencyClinicIdList As String) As String
        If (agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0) Then Return String.Empty
        Dim sb As New StringBuilder
        Dim clinicAgencyParts() As String
        Dim clinicAgency As String
        ' Trim also strips a line feed left by CR LF line endings; a line without a comma makes
        ' the second-field index throw.
        For Each clinicAgency In agencyClinicIdList.Split(Chr(13))
            clinicAgencyParts = clinicAgency.Split(Chr(44))
            sb.Append("," & Right("   " & clinicAgencyParts(0).Trim, 3) & Right("   " & clinicAgencyParts(1).Trim, 3))
        Next
        If sb.Length <= 0 Then Return String.Empty
        ' Removes the comma placed before the first key.
        Return sb.ToString.Substring(1)
    End Function

End Class
