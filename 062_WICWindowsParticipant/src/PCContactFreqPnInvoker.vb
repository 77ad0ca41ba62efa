' Builds the prenatal peer counselor contact-frequency report. The constructor sets the report's
' identity, its .rpt path, the typed dataset class and the dialog controls. OnCreateReport calls
' GetReportData, which runs the stored procedure with the date range, grantee, agency and a
' clinic-only list from StripAgencyFromClinics. It then exports the first table to Excel or sends
' the whole dataset to the Crystal report through ReportManager. A parIsPDF parameter tells the
' report whether it is being written to a PDF file.
Imports Microsoft.Office.Interop.Excel
Imports System.Text
Imports WIC.Common.modDataTable
Imports WIC.Common.modString
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Public Class PCContactFreqPnInvoker
   Inherits ReportInvoker

#Region " Constants "

   Private Const RPT_DESC As String = "Lists pregnant participants with expected delivery dates within the given date range and who have consulted with breastfeeding peer counselors."
   Private Const RPT_ID As String = "CLN038"
   Private Const RPT_NAME As String = "Peer Counselor Contact Frequency - Prenatal"
   Private Const RPT_PATH As String = "..\Reports\" & "PCContactFreqPn.rpt"
   Private Const RPT_SPROC As String = "dbo.GetPCContactFreqPn"
   Private Const RPT_HELP_TOPIC As String = ""
   Private Const RPT_HELP_TOPIC_ID As String = "97600"

#End Region

#Region " Fields "

   ''' <summary>
   ''' The typed dataset class that GetReportData creates on each call, so each run fills an empty
   ''' dataset.
   ''' </summary>
   Private ReadOnly sprocDataSetType As Type

#End Region

#Region " Constructors "

   Public Sub New(ByVal dialogIcon As System.Drawing.Icon, Optional ByVal isClinic As Boolean = False)

      MyBase.New(WIC.Common.CrystalReportTypeEnum.PdfReport, dialogIcon)

      sprocDataSetType = GetType(WIC.Breastfeeding.dsPCContactFreqPn)

      Me.HelpTopicID = RPT_HELP_TOPIC_ID
      Me.HelpKeyword = RPT_HELP_TOPIC
      Me.ReportDescription = RPT_DESC
      Me.ReportID = RPT_ID
      Me.ReportName = RPT_NAME
      Me.ReportPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)

      With Me.InterfaceStyle
         .ShowDateRange2 = True
         .ShowClinicListBox = True
         .ShowReportDestinationWithRawData = True

         ' Clinic users are tied to the current agency; other users choose grantee and agency, and
         ' those choices reach the procedure as @granteeId and @agencyId.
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

#Region " Overridden Methods "

   Protected Overrides Function CreateDialog() As Form

      Dim dlg As Form = MyBase.CreateDialog()
      dlg.Text = "Generate " & Me.ReportName & " Report"

      Return dlg

   End Function

   Protected Overrides Function GetReportData(ByVal ReportDialog As Form) As DataSet

      Dim ds As DataSet = Nothing
      ' Any form other than frmReportDialogBase returns Nothing, which OnCreateReport treats as no
      ' report.
      If TypeOf ReportDialog Is frmReportDialogBase Then
         Dim baseDlg As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

         Try
            ds = Activator.CreateInstance(Me.sprocDataSetType)
         Catch
            Throw
         End Try

         Try
            'Load sproc parameter list.
            Dim parameters As New List(Of String())
            parameters.Add(New String() {"@startDate", SqlDbType.Date, "", baseDlg.ApplicationFromDate.ToString("yyyy-MM-dd")})

            ' Add 1 day to the "To Date" so that the sproc query will return data through the end of the specified "To Date".
            parameters.Add(New String() {"@expireDate", SqlDbType.Date, "", baseDlg.ApplicationToDate.AddDays(1).ToString("yyyy-MM-dd")})

            ' An empty grantee selection is sent as "0", so the Int parameter always gets a
            ' number.
            parameters.Add(New String() {"@granteeId", SqlDbType.Int, "", CStr(IIf(baseDlg.GranteeIDs.Length = 0, "0", baseDlg.GranteeIDs))})
            parameters.Add(New String() {"@agencyId", SqlDbType.VarChar, "3", baseDlg.AgencyIDs})
            ' This procedure takes @clinicIdList built without the agency part, so each entry is
            ' only the three-character clinic ID.
            parameters.Add(New String() {"@clinicIdList", SqlDbType.VarChar, "8000", StripAgencyFromClinics(baseDlg.ServiceSiteIDs)})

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

      ' Nothing here means the dialog was not a frmReportDialogBase, so no report is produced.
      If Me.ReportData Is Nothing Then Exit Sub

      Try

         Dim baseDlg As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
         'Initialize the coverpage parameters
         Dim reportDate As String = baseDlg.ApplicationFromDate.ToString("MM\/dd\/yyyy") & " - " & baseDlg.ApplicationToDate.ToString("MM\/dd\/yyyy")

         ' The raw Excel export takes only the first table; the date range fills the header slot
         ' after the report name, and the slot after it is left empty.
         If baseDlg.OutputDestination = WIC.Reporting.OutputDestination.RawDataExcel Then
            'The excel raw data flag is checked. Export the report into
            'Excel without summaries and without crystal.
            ExportToExcel.SaveAsExcel(Me.ReportData.Tables(0), _
               Me.ReportID, _
               Me.UserName, _
               Me.StateName, _
               Me.ReportName, _
               reportDate, _
               "", _
               XlPageOrientation.xlLandscape, _
               "" _
               )

         Else
            'Create the parameter List
            Dim parameters As New List(Of ReportParameter)
            parameters.Add(New ReportParameter("parReportId", Me.ReportID))
            parameters.Add(New ReportParameter("parReportTitle", Me.StateName))
            parameters.Add(New ReportParameter("parReportTitle2", Me.ReportName))
            parameters.Add(New ReportParameter("parReportTitle3", reportDate))
            parameters.Add(New ReportParameter("parUserName", Me.UserName))
            ' CByte(True) is 255 in Visual Basic, so parIsPDF is "255" when writing a PDF file and
            ' "0" for the printer or viewer.
            parameters.Add(New ReportParameter("parIsPDF", CStr(CByte(baseDlg.OutputDestination = WIC.Reporting.OutputDestination.PDFFile))))

            'Crystal Version
            Select Case baseDlg.OutputDestination
               ' There is no Case Else, so destinations other than PDF, printer and viewer produce
               ' nothing.
               Case WIC.Reporting.OutputDestination.PDFFile
                  ReportManager.SendReportToFile(Me.ReportData, parameters.ToArray(), Me.ReportPath, OutputFileFormat.PortableDocFormat)
               Case WIC.Reporting.OutputDestination.Printer
                  ReportManager.SendReportToPrinter(Me.ReportData, parameters.ToArray(), Me.ReportPath, WIC.Shared.Settings.PrinterType.HPLaser)
               Case WIC.Reporting.OutputDestination.Viewer
                  ReportManager.SendReportToViewer(Me.ReportData, parameters.ToArray(), Me.ReportPath, WIC.Shared.Settings.PrinterType.HPLaser, Me.ReportName & " Report")
            End Select
         End If

      Catch
         ' The bare Throw rethrows the original exception with its stack trace.
         Throw
      End Try

   End Sub

#End Region

#Region " Private Methods "

   ''' <summary>
   ''' Reduces each carriage-return-separated "agency,clinic" line to its clinic part, trimmed and
   ''' right-aligned in three characters, and joins the results with commas. For example, "1,5" and
   ''' "12,345" give "  5,345". Nothing or empty input returns an empty string, and a line without a
   ''' comma raises IndexOutOfRangeException at fld(1).
   ''' </summary>
   Private Shared Function StripAgencyFromClinics(ByVal agencyClinicIdList As String) As String

      If agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0 Then Return String.Empty

      Dim sb As New StringBuilder()

      For Each s As String In agencyClinicIdList.Split(New Char() {ControlChars.Cr})
         Dim fld() As String = s.Split(","c)
         ' fld(0), the agency part, is ignored. Right keeps the last three characters, so a longer
         ' clinic part is truncated and a shorter one is padded with leading spaces.
         sb.Append("," & Right("   " & fld(1).Trim, 3))
      Next

      If sb.Length > 0 Then
         ' Substring(1) drops the comma written before the first clinic.
         Return sb.ToString.Substring(1)
      End If

      Return String.Empty

   End Function
#End Region

End Class
