' Builds the currently-breastfeeding duration report for a date range and sends it to a PDF file,
' a printer, the report viewer or an Excel workbook. Inputs arrive in one of two ways: from the
' base class's dialog, through CreateDialog and then OnCreateReport, or from the public
' OutputReport overload. That overload forces the local data path, sets only the dates, layout and
' file path, and keeps the constructor defaults for everything else. Both paths store their inputs
' in private fields and then call the private OutputReport, which runs dbo.BFDurationIsBF into a
' typed DataSet, derives report parameters from the fields and the returned rows, and dispatches
' on ReportDestination. The end date is held one day past the chosen last day, and the display
' properties step back by that day.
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

Public Class BfDurationIsBfInvoker
    Inherits ReportInvoker

    Private Const RPT_DESC As String = "Analysis of breastfeeding duration for participants who are currently breastfeeding."
    Private Const RPT_NAME As String = "Breastfeeding Duration - Currently Breastfeeding"
    ''' <summary>
    ''' Relative to the application base directory; ReportPath picks the Std file when
    ''' IsContentStandard is True and the Health file otherwise.
    ''' </summary>
    Private Const RPT_PATH_HEALTH As String = "..\Reports\BFDurationIsBFHealth.rpt"
    Private Const RPT_PATH_STD As String = "..\Reports\BFDurationIsBFStd.rpt"
    ''' <summary>
    ''' Run by OutputReport with the five parameters built there: start date, exclusive expire date,
    ''' grantee, agency and clinic keys.
    ''' </summary>
    Private Const RPT_SPROC As String = "dbo.BFDurationIsBF"

    Private Const RPT_HELP_TOPIC As String = "Common/pl_generate_breastfeeding_duration_currently_breastfeeding_report.htm"
    Private Const RPT_HELP_TOPIC_ID As String = ""

    Private mAgencyId As String
    Private mClinicKeys As String
    ''' <summary>
    ''' True only on the public OutputReport path; passed along with the procedure call to
    ''' GetSprocDataSet.
    ''' </summary>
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
    Private mReportDestination As OutputDestination
    Private mReportFilePath As String
    ''' <summary>
    ''' Exclusive upper bound, one day after the last day chosen, so ReportMonthNameTo and
    ''' ReportYearTo subtract a day to show the chosen end.
    ''' </summary>
    Private mReportExpireDate As Date
    Private mReportStartDate As Date
    ''' <summary>
    ''' Set once in the constructor; OutputReport creates a fresh instance of this typed DataSet on
    ''' every run.
    ''' </summary>
    Private ReadOnly sprocDataSetType As Type


    ''' <summary>
    ''' Nothing until the userId constructor sets it, which lets UserName fall back to the base
    ''' value.
    ''' </summary>
    Private mUserName As String

    ''' <summary>
    ''' The user printed through parUserId: the id given to the constructor without the dialog,
    ''' otherwise the name of the user logged on.
    ''' </summary>
    Public Shadows Property UserName() As String
        Get
            ' Shadows rather than Overrides: code holding this object as a ReportInvoker reads the
            ' base UserName and never sees the stored id, while OutputReport reads it through Me,
            ' so parUserId and the Excel export get the stored id.
            If mUserName IsNot Nothing Then Return mUserName
            Return MyBase.UserName
        End Get
        Set(ByVal value As String)
            mUserName = value
        End Set
    End Property

    ''' <summary>
    ''' Chains to the icon constructor with no icon and IsClinic False, then stores the id that
    ''' UserName returns; this pairs with the public OutputReport overload, which needs no dialog.
    ''' </summary>
    Public Sub New(ByVal userId As String)
        Me.new(Nothing, False)
        UserName = userId
    End Sub


    Public Sub New(ByVal dialogIcon As Icon, Optional isClinic As Boolean = False)
        MyBase.New(CrystalReportTypeEnum.WraparoundQuarter, dialogIcon, Not (dialogIcon Is Nothing))

        ' Defaults that the public OutputReport overload uses as they stand, since it never
        ' touches the Include flags or the destination: every grouping on except grantee, which
        ' follows the business rule, and output to a PDF file.
        mForceLocal = False
        mIncludeAgency = True
        mIncludeClinic = True
        mIncludeGrantee = WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled
        mIncludeState = True
        mIsContentStandard = True
        mReportDestination = OutputDestination.File
        mReportFilePath = ""
        sprocDataSetType = GetType(dsBFDurationIsBF)

        ' Read later only by OnCreateReport; the dialog layout below uses the parameter directly.
        Me.IsClinic = isClinic
        HelpTopicID = RPT_HELP_TOPIC_ID
        HelpKeyword = RPT_HELP_TOPIC
        ' Range limits come from today's date: in month M, MaxDate is the last day of M, and
        ' MinDate, 25 months before the first of M+1, is the first day of M-24, so the picker
        ' spans 25 whole months.
        Dim nextMonth As Date = Now.AddMonths(1).Date
        Dim firstOfNextMonth As Date = New Date(nextMonth.Year, nextMonth.Month, 1)
        With InterfaceStyle
            .ShowMonthRange = True
            ' next month minus 1 day
            .MaxDate = firstOfNextMonth.AddDays(-1)
            .MinDate = firstOfNextMonth.AddMonths(-25)
            .ShowDetailSummary = True
            .ShowClinicListBox = True
            ' OnCreateReport sets IsContentStandard only when GenericRadioButtonIndex is 1; any
            ' other index gives the Healthy People Goals layout.
            .GenericRadioButtons = New String() {"Report Content", "Standard", "Healthy People Goals"}
            .ShowReportDestinationWithRawData = True
            ' Clinic users stay on their own agency; state-office users get the report-by choices
            ' and the grantee and agency pickers that OnCreateReport reads back.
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
    ''' The private properties from here on are plain wrappers over their m-fields; the read-only
    ''' ones further down turn the dates and the content choice into report text.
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
    ''' Public so callers can switch clinic mode after construction; OnCreateReport reads it to
    ''' choose the grouping flags.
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
   ''' The getter always returns RPT_DESC; the setter only forwards the value to the base, so
   ''' setting it does not change what this property returns.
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

    Private Property ReportExpireDate() As Date
        Get
            Return mReportExpireDate
        End Get
        Set(ByVal value As Date)
            mReportExpireDate = value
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
    ''' OPR035 for standard content and OPR036 for Healthy People Goals; sent as parReportId and to
    ''' the Excel export.
    ''' </summary>
    Private ReadOnly Property ReportIdentifier() As String
        Get
            Return IIf(IsContentStandard, "OPR035", "OPR036")
        End Get
    End Property

    ''' <summary>
    ''' Full month name of the start date in the current culture.
    ''' </summary>
    Private ReadOnly Property ReportMonthNameStart() As String
        Get
            Return mReportStartDate.ToString("MMMM")
        End Get
    End Property

    ''' <summary>
    ''' Steps back one day from the exclusive expire date: a range ending on the last day of March
    ''' stores the first of April, and this yields March.
    ''' </summary>
    Private ReadOnly Property ReportMonthNameTo() As String
        Get
            Return mReportExpireDate.AddDays(-1).ToString("MMMM")
        End Get
    End Property

   ''' <summary>
   ''' As with ReportDescription, the getter returns RPT_NAME whatever was set.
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
    ''' Subtitle of the form "From &lt;month&gt; &lt;year&gt; to &lt;month&gt; &lt;year&gt;", with
    ''' years padded to four digits; the ends come from the start date and the stepped-back expire
    ''' date.
    ''' </summary>
    Private ReadOnly Property ReportName2() As String
        Get
            Return "From " & ReportMonthNameStart & " " & ReportYearFrom.ToString("0000") & " to " & ReportMonthNameTo & " " & ReportYearTo.ToString("0000")
        End Get
    End Property

   ''' <summary>
   ''' Resolved under the application base directory through the ..\Reports prefix, choosing Std or
   ''' Health by IsContentStandard; the setter does not affect the getter.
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

    Private Property ReportStartDate() As Date
        Get
            Return mReportStartDate
        End Get
        Set(ByVal value As Date)
            mReportStartDate = value
        End Set
    End Property

    Private ReadOnly Property ReportYearFrom() As Integer
        Get
            Return mReportStartDate.Year
        End Get
    End Property


    ''' <summary>
    ''' Uses the same one-day step back as ReportMonthNameTo, so a range ending on 31 December keeps
    ''' that year instead of the next.
    ''' </summary>
    Private ReadOnly Property ReportYearTo() As Integer
        Get
            Return mReportExpireDate.AddDays(-1).Year
        End Get
    End Property

   ''' <summary>
   ''' Titles the base dialog "Generate Breastfeeding Duration - Currently Breastfeeding Report".
   ''' </summary>
   Protected Overrides Function CreateDialog() As System.Windows.Forms.Form
      Dim ReportDialog As System.Windows.Forms.Form = MyBase.CreateDialog()
      ReportDialog.Text = "Generate " & ReportName & " Report"
      Return ReportDialog
   End Function


   ''' <summary>
   ''' Reads the dialog built by CreateDialog, which must be a frmReportDialogBase for the cast to
   ''' succeed, copies its choices into the fields and runs OutputReport.
   ''' </summary>
   Protected Overrides Sub OnCreateReport(ByVal ReportDialog As System.Windows.Forms.Form)
      Dim InputForm As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
      ' An empty grantee selection is sent as 0; the text is converted implicitly to the Integer
      ' property.
      GranteeId = IIf(InputForm.GranteeIDs.Length = 0, "0", InputForm.GranteeIDs)
      AgencyId = InputForm.AgencyIDs
      ' Converts the dialog's line-per-site list into the comma-separated key list sent as
      ' @clinicKeyList.
      ClinicKeys = ToClinicList(InputForm.ServiceSiteIDs)
      ' Only the literal "Summary" selects summary; any other value means detail.
      IsSummary = InputForm.ReportTypeDetailOrSummary = "Summary"
      IsContentStandard = InputForm.GenericRadioButtonIndex = 1
      ReportDestination = InputForm.OutputDestination
      ReportStartDate = InputForm.ApplicationFromDate
      ' Adds a day so the procedure gets an exclusive end: a to-date on the last day of a month
      ' becomes the first of the next month.
      ReportExpireDate = InputForm.ApplicationToDate.AddDays(1)

      ' Clinic mode always groups by clinic only; otherwise exactly one flag is True when ReportBy
      ' is one of the four listed values, and all are False for any other value.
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
   ''' Runs the procedure with the current field values, then renders the result to the chosen
   ''' destination; OnCreateReport or the public overload must fill the fields first.
   ''' </summary>
   Private Sub OutputReport()


      Try
         ' Create the parameters that the stored procedure expects
         Dim parameters As New List(Of String())
         Dim parameter() As String

         ' Each entry is four strings: the parameter name, a number, a third value and the value
         ' itself; dates go as yyyy-MM-dd text, and the Integer grantee id is converted to text.
         parameter = New String() {"@startDate", 31, String.Empty, ReportStartDate.ToString("yyyy-MM-dd")}
         parameters.Add(parameter)
         parameter = New String() {"@expireDate", 31, String.Empty, ReportExpireDate.ToString("yyyy-MM-dd")}
         parameters.Add(parameter)
         parameter = New String() {"@granteeId", 8, String.Empty, GranteeId}
         parameters.Add(parameter)
         parameter = New String() {"@agencyId", 22, "3", AgencyId}
         parameters.Add(parameter)
         parameter = New String() {"@clinicKeyList", 22, "8000", ClinicKeys}
         parameters.Add(parameter)

         Dim ds As System.Data.DataSet
         ' A new instance of the typed DataSet on each run, so rows from an earlier run are not
         ' carried over.
         ds = CType(Activator.CreateInstance(sprocDataSetType), System.Data.DataSet)

         ' Fills ds in place; ForceLocal is True only when the public overload started the run.
         WIC.ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet(ds, RPT_SPROC, parameters.ToArray, ForceLocal)

         ' Counts rows in the first table whose StateWicId is not empty; concatenating with
         ' String.Empty turns a null cell into empty text so it is skipped. The count feeds
         ' parIsSummary.
         Dim stateWicIdCount As Integer = 0
         If (Not ds Is Nothing AndAlso ds.Tables.Count > 0) Then
            For Each dr As System.Data.DataRow In ds.Tables(0).Rows
               If (Not String.IsNullOrEmpty(String.Empty & dr("StateWicId"))) Then
                  stateWicIdCount = stateWicIdCount + 1
               End If
            Next
         End If


         ' The same heading text goes to the report and to the Excel export.
         Dim StateName As String = WIC.LocalCache.BusinessRules.GetReportHeading
         ' Create and setup report parameters
            Dim reportParameters As List(Of ReportParameter) = New List(Of ReportParameter)
            reportParameters.Add(New ReportParameter("parIncludeAgency", IncludeAgency))
            reportParameters.Add(New ReportParameter("parIncludeClinic", IncludeClinic))
            reportParameters.Add(New ReportParameter("parIncludeGrantee", IncludeGrantee))
            reportParameters.Add(New ReportParameter("parIncludeState", IncludeState))
            ' Summary is used when chosen. It is also forced when detail was chosen with standard
            ' content but no row has a StateWicId. Detail with Healthy People Goals, or with
            ' standard content and at least one StateWicId, stays detail.
            reportParameters.Add(New ReportParameter("parIsSummary", If(Not IsSummary AndAlso (Not IsContentStandard OrElse stateWicIdCount <> 0), False, True)))
            reportParameters.Add(New ReportParameter("parReportId", ReportIdentifier))
         reportParameters.Add(New ReportParameter("parReportName", ReportName))
         reportParameters.Add(New ReportParameter("parReportName2", ReportName2))
         reportParameters.Add(New ReportParameter("parStateName", stateName))
         ' Resolves to this class's UserName, so the id from the userId constructor is printed
         ' when set.
         reportParameters.Add(New ReportParameter("parUserId", UserName))

         ' RawData writes a workbook from ds alone and ignores reportParameters; the other three
         ' cases render the .rpt chosen by ReportPath with those parameters.
         Select Case ReportDestination
            Case OutputDestination.RawData
               ' Fifteen column headers, indexes 0 to 14, passed in order to SaveAsExcel.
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
               ab(13) = "Currently Breastfed"
               ab(14) = "Amount Breastfeeding"

                    ' Column ranges with a number format after the comma; C and E (agency and
                    ' clinic ids) use "@", Excel's text format, so they are kept as text, and the
                    ' other columns carry no format.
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
                ' Writes a PDF to ReportFilePath, which stays empty unless the public overload set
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
    ''' Runs without the dialog: forces the local data path, stores the dates with the same one-day
    ''' shift as OnCreateReport and picks the layout. The grouping flags, clinic keys and
    ''' destination keep their constructor values, so the output is a PDF at reportFilePath, sent
    ''' with grantee 0 and no agency id or clinic keys.
    ''' </summary>
    Public Sub OutputReport(ByVal startDate As Date, ByVal endDate As Date,
                            ByVal isContentStandard As Boolean, ByVal reportFilePath As String)

        ForceLocal = True
        ReportStartDate = startDate
        ReportExpireDate = endDate.AddDays(1)
        Me.IsContentStandard = isContentStandard
        Me.ReportFilePath = reportFilePath
        OutputReport()

    End Sub


    ''' <summary>
    ''' Turns CR-separated lines of two comma-separated ids into comma-joined six-character keys:
    ''' each field is trimmed, left-padded with spaces and cut to its last three characters. Lines
    ''' "1,2" and "10,20" give "  1  2, 10 20", a four-character value keeps only its last three,
    ''' and null or empty input gives an empty string.
    ''' </summary>
    Private Shared Function ToClinicList(ByVal agencyClinicIdList As String) As String
        If (agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0) Then Return String.Empty
        Dim sb As New StringBuilder
        Dim clinicAgencyParts() As String
        Dim clinicAgency As String
        ' Trim removes a line feed left over when lines end in CR LF, so both line endings work;
        ' each line must contain a comma, or indexing the second field throws.
        For Each clinicAgency In agencyClinicIdList.Split(Chr(13))
            clinicAgencyParts = clinicAgency.Split(Chr(44))
            sb.Append("," & Right("   " & clinicAgencyParts(0).Trim, 3) & Right("   " & clinicAgencyParts(1).Trim, 3))
        Next
        If sb.Length <= 0 Then Return String.Empty
        ' Drops the leading comma added before the first key.
        Return sb.ToString.Substring(1)
    End Function

End Class
