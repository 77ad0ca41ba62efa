Imports Microsoft.Office.Interop.Excel
Imports System.Text
Imports WIC.Common.modDataTable
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Public Class PCActivityInvoker
   Inherits ReportInvoker

#Region " Constants "

   Private Const RPT_DESC As String = "Lists participants who consulted with each breastfeeding peer counselor and the topics discussed."
   Private Const RPT_ID As String = "CLN025"
   Private Const RPT_NAME As String = "Peer Counselor Activity"
   Private Const RPT_PATH As String = "..\Reports\" & "PCActivity.rpt"
   Private Const RPT_SPROC As String = "dbo.GetCounselorContactTopics"
   Private Const RPT_HELP_TOPIC As String = ""
   Private Const RPT_HELP_TOPIC_ID As String = "96700"

#End Region

#Region " Fields "

   ''' <summary>
   ''' Backs IsClinic. The constructor sets it and OnCreateReport reads it, where True leaves every
   ''' summary flag False. The dialog layout comes from the constructor argument, so changing
   ''' IsClinic later changes the summary flags but not which controls were shown.
   ''' </summary>
   Private mIsClinic As Boolean
   ''' <summary>
   ''' The typed dataset class that GetReportData instantiates on each run, so each report fills a
   ''' new, empty dataset with the matching schema.
   ''' </summary>
   Private ReadOnly sprocDataSetType As Type

#End Region

#Region " Constructors "

   Public Sub New(ByVal dialogIcon As System.Drawing.Icon, Optional ByVal isClinic As Boolean = False)

      MyBase.New(WIC.Common.CrystalReportTypeEnum.PdfReport, dialogIcon)

      sprocDataSetType = GetType(WIC.Breastfeeding.dsBFCounselorTopic)

      Me.IsClinic = isClinic

      Me.HelpTopicID = RPT_HELP_TOPIC_ID
      Me.HelpKeyword = RPT_HELP_TOPIC
      Me.ReportDescription = RPT_DESC
      Me.ReportID = RPT_ID
      Me.ReportName = RPT_NAME
      ' The path is combined with the application base directory, so the relative path climbs one
      ' level from the executable's folder into Reports whatever the current working directory is.
      Me.ReportPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)

      With Me.InterfaceStyle
         .ShowDateRange2 = True
         .MaxDate = Now
         .ShowClinicListBox = True
         .ShowReportDestinationWithRawData = True

         ' In clinic mode the dialog uses the current agency and hides the state-level selectors;
         ' otherwise the user picks a report-by level, which OnCreateReport turns into summary
         ' flags.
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

#End Region

#Region " Properties "

   Public Property IsClinic() As Boolean
      Get
         Return mIsClinic
      End Get
      Set(ByVal Value As Boolean)
         mIsClinic = Value
      End Set
   End Property

#End Region

#Region " Overridden Methods "

   Protected Overrides Function CreateDialog() As Form

      Dim dlg As Form = MyBase.CreateDialog()
      dlg.Text = "Generate " & Me.ReportName & " Report"

      Return dlg

   End Function

   Protected Overrides Function GetReportData(ByVal ReportDialog As Form) As DataSet

      Dim ds As DataSet = Nothing
      ' Only a frmReportDialogBase supplies the selections read below; any other form leaves ds as
      ' Nothing, and OnCreateReport treats that as nothing to report.
      If TypeOf ReportDialog Is frmReportDialogBase Then
         Dim baseDlg As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

         Try
            ' A new instance on each call keeps rows from an earlier run out of this one.
            ds = Activator.CreateInstance(Me.sprocDataSetType)
         Catch
            Throw
         End Try

         Try
            'Load sproc parameter list.
            Dim parameters As New List(Of String())
            ' Each entry holds the name, the SqlDbType, a size (empty for types without a length)
            ' and the value, all as strings for GetSprocDataSet. Dates are sent as yyyy-MM-dd,
            ' which does not depend on the user's culture.
            parameters.Add(New String() {"@startDate", SqlDbType.Date, "", baseDlg.ApplicationFromDate.ToString("yyyy-MM-dd")})

            ' Add 1 day to the "To Date" so that the sproc query will return data through the end of the specified "To Date".
            parameters.Add(New String() {"@expireDate", SqlDbType.Date, "", baseDlg.ApplicationToDate.AddDays(1).ToString("yyyy-MM-dd")})

            ' An empty grantee selection is sent as "0", so the Int parameter always receives a
            ' number.
            parameters.Add(New String() {"@granteeId", SqlDbType.Int, "", CStr(IIf(baseDlg.GranteeIDs.Length = 0, "0", baseDlg.GranteeIDs))})
            parameters.Add(New String() {"@agencyId", SqlDbType.VarChar, "3", baseDlg.AgencyIDs})
            parameters.Add(New String() {"@clinicKeyList", SqlDbType.VarChar, "8000", ToClinicList(baseDlg.ServiceSiteIDs)})

            ' Run SPROC
            WIC.ServiceAgents.Instance.SystemServicesAgent().GetSprocDataSet(ds, RPT_SPROC, parameters.ToArray(), False)
         Catch
            Throw
         End Try

      End If

      Return ds

   End Function

   Protected Overrides Sub OnCreateReport(ByVal ReportDialog As Form)

      'Load the ReportData dataset object with raw data.
      Me.ReportData = GetReportData(ReportDialog)

      If Me.ReportData Is Nothing Then Exit Sub

      Try

         Dim reportDate As String
         Dim baseDlg As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

         Dim sumAgency As Boolean = False
         Dim sumGrantee As Boolean = False
         Dim sumState As Boolean = False


         If Me.IsClinic = False Then
            ' The levels nest: State Office also sets the grantee and agency flags, Grantee also
            ' sets agency, Agency sets only agency, and any other choice sets none.
            sumState = (baseDlg.ReportBy = WIC.Common.StateOfficeReportEnum.StateOffice)
            sumGrantee = (sumState OrElse baseDlg.ReportBy = WIC.Common.StateOfficeReportEnum.Grantee)
            sumAgency = (sumGrantee OrElse baseDlg.ReportBy = WIC.Common.StateOfficeReportEnum.Agency)

            ' Grantee summaries are dropped when the business rule disables grantees. sumAgency
            ' was already derived, so State Office with grantees disabled still gives state and
            ' agency summaries but no grantee level.
            sumGrantee = (sumGrantee AndAlso LocalCache.BusinessRules.GetIncludeGranteesEnabled)
         End If

         'Initialize the coverpage parameters
         Dim reportTitle As String = WIC.LocalCache.BusinessRules.GetReportHeading()
         'Initialize the coverpage parameters
         reportDate = baseDlg.ApplicationFromDate.ToString("MM\/dd\/yyyy") & " - " & baseDlg.ApplicationToDate.ToString("MM\/dd\/yyyy")

         'Create the parameter List
         Dim parameters As New List(Of ReportParameter)
         parameters.Add(New ReportParameter("parReportId", Me.ReportID))
         parameters.Add(New ReportParameter("parReportTitle", reportTitle))
         parameters.Add(New ReportParameter("parReportTitle2", Me.ReportName))
         parameters.Add(New ReportParameter("parReportTitle3", reportDate))
         parameters.Add(New ReportParameter("parUserName", Me.UserName))
         ' The three summary flags go to the report as the Booleans computed above; in clinic mode
         ' all three are False.
         parameters.Add(New ReportParameter("parSummarizeAgency", sumAgency))
         parameters.Add(New ReportParameter("parSummarizeGrantee", sumGrantee))
         parameters.Add(New ReportParameter("parSummarizeState", sumState))

         ' The Select has no Case Else, so a destination other than the four handled produces no
         ' output and raises no error.
         Dim destination As WIC.Reporting.OutputDestination = baseDlg.OutputDestination

         'FINALLY, GENERATE THE REPORT

         Select Case destination
            ' The sort nests rows by grantee, agency, clinic and counselor, then orders them by
            ' contact date and participant.
            Case WIC.Reporting.OutputDestination.RawDataExcel
               'This is for the Clinic Interface Only.
               'There will be no summary option. the report will always list all rawdata. 
               'Load the dataset object with raw data
               WIC.Common.modDataTable.Sort(Me.ReportData.Tables(0), "GranteeId,AgencyId,ServiceSiteId,CounselorName,ContactDate,StateWicId")

               ' Use to match up with master field indexes.
               Dim masterColumns() As String = _
                     {"Grantee ID", _
                        "Grantee Name", _
                        "Agency ID", _
                        "Agency Name", _
                        "Clinic ID", _
                        "Clinic Name", _
                        "Counselor ID", _
                        "Counselor Name", _
                        "Contact ID", _
                        "Contact Date", _
                        "Type Sort", _
                        "Type Code", _
                        "Contact Type", _
                        "State WIC ID", _
                        "Participant Name", _
                        "WIC Code", _
                        "WIC Category", _
                        "Est. Delivery", _
                        "Actual Delivery", _
                        "Topic"}


               ' Use to set data types and formats.
               Dim masterFormats() As String = _
                     {"A:A,", _
                        "B:B,", _
                        "C:C,@", _
                        "D:D,", _
                        "E:E,@", _
                        "F:F,", _
                        "G:G,", _
                        "H:H,", _
                        "I:I,", _
                        "J:J,mm\/dd\/yyyy", _
                        "K:K,", _
                        "L:L,", _
                        "M:M,", _
                        "N:N,", _
                        "O:O,", _
                        "P:P,", _
                        "Q:Q,", _
                        "R:R,", _
                        "S:S,", _
                        "T:T,"}
               ' masterColumns gives the header for each of the twenty columns in order, and
               ' masterFormats pairs each with an Excel column range and number format. "@" stores
               ' Agency ID (C) and Clinic ID (E) as text, so space-padded or leading-zero IDs stay
               ' as they are. J shows Contact Date as month/day/year, and an empty format after
               ' the comma keeps Excel's default.
               Dim xls As New ExportToExcel()
               xls.SaveAsExcel(Me.ReportData, Me.ReportName, Me.ReportID, XlPageOrientation.xlLandscape, masterColumns, reportTitle, Me.UserName, masterFormats, reportDate)

            ' PDF, printer and viewer all hand the same dataset, parameter array and .rpt path to
            ' ReportManager; only the output target differs.
            Case WIC.Reporting.OutputDestination.PDFFile
               ReportManager.SendReportToFile(Me.ReportData, parameters.ToArray(), Me.ReportPath, OutputFileFormat.PortableDocFormat)


            Case WIC.Reporting.OutputDestination.Printer
               ReportManager.SendReportToPrinter(Me.ReportData, parameters.ToArray(), Me.ReportPath, WIC.Shared.Settings.PrinterType.HPLaser)

            Case WIC.Reporting.OutputDestination.Viewer
               ReportManager.SendReportToViewer(Me.ReportData, parameters.ToArray(), Me.ReportPath, WIC.Shared.Settings.PrinterType.HPLaser, Me.ReportName & " Report")
         End Select


      Catch
         ' The bare Throw rethrows the original exception with its stack trace intact.
         Throw
      End Try

   End Sub

#End Region

#Region " Private Methods "

   ''' <summary>
   ''' Turns the dialog's clinic selection, one "agency,clinic" pair per carriage-return-separated
   ''' line, into comma-separated six-character keys. Each part is trimmed and right-aligned in
   ''' three characters, keeping only its last three if longer. For example, "1,5" and "12,345" give
   ''' "  1  5, 12345". A line without a comma raises IndexOutOfRangeException at fld(1), and
   ''' Nothing or empty input returns an empty string.
   ''' </summary>
   Private Shared Function ToClinicList(ByVal agencyClinicIdList As String) As String

      If agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0 Then Return String.Empty

      Dim sb As New StringBuilder()

      ' Splitting only on Cr leaves any Lf at the start of the next line, and Trim removes it
      ' before padding.
      For Each s As String In agencyClinicIdList.Split(New Char() {ControlChars.Cr})
         Dim fld() As String = s.Split(","c)
         sb.Append("," & Right("   " & fld(0).Trim, 3) & Right("   " & fld(1).Trim, 3))
      Next

      If sb.Length > 0 Then
         ' Substring(1) drops the comma written before the first key.
         Return sb.ToString.Substring(1)
      End If

      Return String.Empty

   End Function
#End Region

End Class
