' Builds the breastfeeding peer counselor contact-frequency report. The constructor sets the
' report's identity, its .rpt path, the typed dataset class and the dialog controls, including a
' participant category selection. OnCreateReport calls GetReportData to run the stored procedure
' with the date range, grantee, agency, packed clinic keys and category codes. It then exports the
' first table to Excel or sends the whole dataset to the Crystal report through ReportManager. The
' same category codes also become a readable category line in the report titles, and no summary
' flags are passed.
Imports Microsoft.Office.Interop.Excel
Imports System.Text
Imports WIC.Common.modDataTable
Imports WIC.Common.modString
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

Public Class PCContactFreqBfInvoker
   Inherits ReportInvoker

#Region " Constants "

   Private Const RPT_DESC As String = "Lists breastfeeding participants who have consulted with a breastfeeding peer counselor and have a delivery within the given date range."
   Private Const RPT_ID As String = "CLN027"
   Private Const RPT_NAME As String = "Peer Counselor Contact Frequency - Breastfeeding"
   Private Const RPT_PATH As String = "..\Reports\" & "PCContactFreqBf.rpt"
   Private Const RPT_SPROC As String = "dbo.GetPCContactFreqBf"
   Private Const RPT_HELP_TOPIC As String = ""
   Private Const RPT_HELP_TOPIC_ID As String = "97100"

#End Region

#Region " Fields "

   ''' <summary>
   ''' The typed dataset class that GetReportData instantiates on each call, so every run starts
   ''' from an empty dataset.
   ''' </summary>
   Private ReadOnly sprocDataSetType As Type

#End Region

#Region " Constructors "

   Public Sub New(ByVal dialogIcon As System.Drawing.Icon, Optional ByVal isClinic As Boolean = False)

      MyBase.New(WIC.Common.CrystalReportTypeEnum.PdfReport, dialogIcon)

      sprocDataSetType = GetType(WIC.Breastfeeding.dsPCContactFreqBf)

      Me.HelpTopicID = RPT_HELP_TOPIC_ID
      Me.HelpKeyword = RPT_HELP_TOPIC
      Me.ReportDescription = RPT_DESC
      Me.ReportID = RPT_ID
      Me.ReportName = RPT_NAME
      Me.ReportPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)

      With Me.InterfaceStyle
         .ShowDateRange2 = True
         .MaxDate = Now
         .ShowClinicListBox = True
         ' Shows the category choice whose codes feed @wicStatusList and the report's category
         ' line.
         .ShowParticipantSelection1 = True
         .ShowReportDestinationWithRawData = True

         ' Clinic users are tied to the current agency; other users get report-by, grantee and
         ' agency selectors, although OnCreateReport here passes no summary flags.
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
      ' Any form other than frmReportDialogBase returns Nothing, and OnCreateReport then produces
      ' no report.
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

            ' An empty grantee selection becomes "0", so the Int parameter always receives a
            ' number.
            parameters.Add(New String() {"@granteeId", SqlDbType.Int, "", CStr(IIf(baseDlg.GranteeIDs.Length = 0, "0", baseDlg.GranteeIDs))})
            parameters.Add(New String() {"@agencyId", SqlDbType.VarChar, "3", baseDlg.AgencyIDs})
            ' Each clinic key packs agency and clinic together; see ToClinicList for the layout.
            parameters.Add(New String() {"@clinicKeyList", SqlDbType.VarChar, "8000", ToClinicList(baseDlg.ServiceSiteIDs)})
            ' The dialog's category codes are passed through unchanged as a VarChar of size ten.
            parameters.Add(New String() {"@wicStatusList", SqlDbType.VarChar, "10", baseDlg.WicCategoryIDs})

            'NOTE - @wicStatusList query will pull data for all wic stats across all programs (breastfeeding, iv, nutrition ed, food instruments. All wic statuses will be retreived if the SP receives a NULL value.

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

      ' Nothing here means the dialog was not a frmReportDialogBase, so the report is skipped.
      If Me.ReportData Is Nothing Then Exit Sub

      Try

         Dim baseDlg As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)

         'Initialize the categories (multiple selection allowed)
         Dim reportCategory As String = CStr(IIf(baseDlg.WicCategoryIDs.Contains("B"), "Breastfeeding", String.Empty))

         ' Builds the category line: "B" alone gives "Breastfeeding", "N" alone gives
         ' "Non-breastfeeding", both give "Breastfeeding and Non-breastfeeding", and neither gives
         ' an empty string. Contains matches the letter anywhere in the code string.
         If baseDlg.WicCategoryIDs.Contains("N") Then
            If reportCategory.Length > 0 Then
               reportCategory &= " and "
            End If
            reportCategory &= "Non-breastfeeding"
         End If

         'Initialize the coverpage parameters
         Dim reportDate As String = baseDlg.ApplicationFromDate.ToString("MM\/dd\/yyyy") & " - " & baseDlg.ApplicationToDate.ToString("MM\/dd\/yyyy")

         ' The raw Excel export takes only the first table plus header strings; category and date
         ' fill consecutive header slots, and no Crystal parameters are built.
         If baseDlg.OutputDestination = WIC.Reporting.OutputDestination.RawDataExcel Then
            'The excel raw data flag is checked. Export the report into
            'Excel without summaries and without crystal.
            ExportToExcel.SaveAsExcel(Me.ReportData.Tables(0), _
               Me.ReportID, _
               Me.UserName, _
               Me.StateName, _
               Me.ReportName, _
               reportCategory, _
               reportDate, _
               XlPageOrientation.xlLandscape, _
               "" _
               )

         Else
            'Create the parameter List
            Dim parameters As New List(Of ReportParameter)
            parameters.Add(New ReportParameter("parReportId", Me.ReportID))
            ' The state name is the first title line, and the category takes the third, which
            ' pushes the date range to the fourth.
            parameters.Add(New ReportParameter("parReportTitle", Me.StateName))
            parameters.Add(New ReportParameter("parReportTitle2", Me.ReportName))
            parameters.Add(New ReportParameter("parReportTitle3", reportCategory))
            parameters.Add(New ReportParameter("parReportTitle4", reportDate))
            parameters.Add(New ReportParameter("parUserName", Me.UserName))

            'Crystal Version
            Select Case baseDlg.OutputDestination
               ' Destinations other than PDF, printer and viewer match no Case and produce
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
         ' The bare Throw passes the original exception and stack trace up to the caller.
         Throw
      End Try

   End Sub

#End Region

#Region " Private Methods "

   ''' <summary>
   ''' Packs the dialog's "agency,clinic" lines, split on carriage returns, into comma-separated
   ''' six-character keys, with each part trimmed and right-aligned in three characters. For
   ''' example, "1,5" and "12,345" give "  1  5, 12345". Nothing or empty input returns an empty
   ''' string, and a line without a comma raises IndexOutOfRangeException at fld(1).
   ''' </summary>
   Private Shared Function ToClinicList(ByVal agencyClinicIdList As String) As String

      If agencyClinicIdList Is Nothing OrElse agencyClinicIdList.Length = 0 Then Return String.Empty

      Dim sb As New StringBuilder()

      For Each s As String In agencyClinicIdList.Split(New Char() {ControlChars.Cr})
         Dim fld() As String = s.Split(","c)
         ' Right("   " & x, 3) pads with leading spaces to three characters and keeps only the
         ' last three when the part is longer. Trim also removes an Lf left over from CrLf line
         ' endings.
         sb.Append("," & Right("   " & fld(0).Trim, 3) & Right("   " & fld(1).Trim, 3))
      Next

      If sb.Length > 0 Then
         ' Substring(1) removes the comma placed before the first key.
         Return sb.ToString.Substring(1)
      End If

      Return String.Empty

   End Function
#End Region

End Class
