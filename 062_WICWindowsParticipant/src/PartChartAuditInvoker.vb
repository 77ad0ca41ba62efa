' Runs a chart-audit report that selects a random group of participants for the period, agencies,
' clinics and category minimums chosen in a parameter dialog. CreateReport shows the dialog and
' builds the stored-procedure arguments from its values. It runs the procedure through the service
' agent and copies the result into a typed dataset. It then sends that dataset to a spreadsheet,
' PDF file, printer or preview, depending on the destination picked in the dialog. The user ID
' given to the constructor is printed on every output.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Reporting
Imports WIC.Shared.Settings
Imports WIC.ServiceAgents
Imports WIC.Common.DBUtil

Public Class PartChartAuditInvoker
    Inherits WIC.Windows.Reporting.ReportInvoker

#Region "Fields"
    ''' <summary>
    ''' ReportDescription always returns this constant, whatever was last assigned through the
    ''' setter.
    ''' </summary>
    Private Const RPT_DESC As String = "A report showing a randomly selected group of participants for a chart " & _
                                       "audit."
    Private Const RPT_NAME As String = "Participants for Chart Audit Report"

    Private mUserId As String

#End Region

#Region "Properties - Overrides"

    ''' <summary>
    ''' The setter forwards to the base class, but this getter never reads that value back.
    ''' </summary>
    Public Overrides Property ReportDescription() As String
        Get
            Return RPT_DESC
        End Get
        Set(ByVal value As String)
            MyBase.ReportDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here means this report declares no report group.
    ''' </summary>
    Public Overrides ReadOnly Property ReportGroup() As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' As with ReportDescription, the getter always returns the constant and ignores any assigned
    ''' name.
    ''' </summary>
    Public Overrides Property ReportName() As String
        Get
            Return RPT_NAME
        End Get
        Set(ByVal value As String)
            MyBase.ReportName = value
        End Set
    End Property

#End Region

#Region "Properties"

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' The ID is passed as parUserId to the report file and to the spreadsheet export.
    ''' </summary>
    Public Sub New(ByVal userId As String)
        Me.UserId = userId
    End Sub

    ''' <summary>
    ''' It runs the query only after the dialog returns OK, and the output step only after the typed
    ''' dataset is filled.
    ''' </summary>
    Public Overrides Sub CreateReport()

        ' The form is created outside the Try so the Finally can dispose it on every path,
        ' including the early Exit Sub on cancel.
        Dim frmParams As New frmReportDialogParticipantAudit
        Try
            Dim dsParticipantChartAudit As WIC.Participant.dsParticipantChartAudit

            If Not frmParams.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Dim reportDefinitonList As New List(Of String())
            Dim dataSet As DataSet
            Dim param() As String
            Dim reportDefinitions As String()()

            ' Each argument is a four-string array: parameter name, a numeric code (the integer
            ' literal becomes text), a size text and the value. Dates are formatted yyyy-MM-dd, so
            ' their order does not depend on the machine's culture.
            param = New String() {"@rangeStartDate", 31, String.Empty, frmParams.ReportPeriodStart.ToString("yyyy-MM-dd")}
            reportDefinitonList.Add(param)
            param = New String() {"@rangeExpireDate", 31, String.Empty, frmParams.ReportPeriodExpire.ToString("yyyy-MM-dd")}
            reportDefinitonList.Add(param)

            ' Agency and clinic selections travel as one list string each, the only entries given
            ' the size "8000".
            param = New String() {"@agencyKeyList", 22, "8000", frmParams.AgencyKeys}
            reportDefinitonList.Add(param)

            param = New String() {"@clinicKeyList", 22, "8000", frmParams.ClinicKeys}
            reportDefinitonList.Add(param)

            ' Each category gets a minimum count and a minimum percent, taken as the dialog
            ' supplies them.
            param = New String() {"@totalCount", 0, String.Empty, frmParams.TotalMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@breastfeedingMinCount", 0, String.Empty, frmParams.BreastfeedingMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@childMinCount", 0, String.Empty, frmParams.ChildMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@infantMinCount", 0, String.Empty, frmParams.InfantMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@nonbreastfeedingMinCount", 0, String.Empty, frmParams.NonbreastfeedingMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@pregnantMinCount", 0, String.Empty, frmParams.PregnantMinCount}
            reportDefinitonList.Add(param)

            param = New String() {"@totalPercent", 20, String.Empty, frmParams.TotalMinPercent}
            reportDefinitonList.Add(param)

            param = New String() {"@breastfeedingMinPercent", 20, String.Empty, frmParams.BreastfeedingMinPercent}
            reportDefinitonList.Add(param)

            param = New String() {"@childMinPercent", 20, String.Empty, frmParams.ChildMinPercent}
            reportDefinitonList.Add(param)

            param = New String() {"@infantMinPercent", 20, String.Empty, frmParams.InfantMinPercent}
            reportDefinitonList.Add(param)

            param = New String() {"@nonbreastfeedingMinPercent", 20, String.Empty, frmParams.NonbreastfeedingMinPercent}
            reportDefinitonList.Add(param)

            param = New String() {"@pregnantMinPercent", 20, String.Empty, frmParams.PregnantMinPercent}
            reportDefinitonList.Add(param)

            reportDefinitions = reportDefinitonList.ToArray

            dataSet = ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet("GetParticipantChartAudit", reportDefinitonList.ToArray, False)
            dsParticipantChartAudit = New WIC.Participant.dsParticipantChartAudit

            Dim name As String, subTitle As String, reportFilePath As String, bld As String
            Dim drRow As DataRow

            ' Tables are paired by position up to the smaller table count. Any extra table on
            ' either side is ignored, and a result with no tables leaves the typed dataset empty.
            For i As Integer = 0 To System.Math.Min(dsParticipantChartAudit.Tables.Count, dataSet.Tables.Count) - 1
                Dim Orig As DataTable = dsParticipantChartAudit.Tables(i)
                Dim Temp As DataTable = dataSet.Tables(i)
                For Each drRow In Temp.Rows
                    Orig.ImportRow(drRow)
                Next
            Next
            name = RPT_NAME
            ' The subtitle uses the dialog's federal year, not the start and expire dates sent to
            ' the procedure.
            subTitle = "Fiscal Year " & frmParams.ReportFederalYear
            ' The report file is resolved one folder above the application base directory.
            reportFilePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\PartChartAudit.rpt")
            bld = LocalCache.BusinessRules.GetReportHeading

            Dim oParams As New List(Of ReportParameter)

            ' "OPR051" is also the report ID passed to the spreadsheet export.
            oParams.Add(New ReportParameter("parReportId", "OPR051"))
            oParams.Add(New ReportParameter("parReportName", name))
            oParams.Add(New ReportParameter("parReportName2", subTitle))
            oParams.Add(New ReportParameter("parStateName", bld))
            oParams.Add(New ReportParameter("parUserId", Me.UserId))

            ' There is no Case Else, so any other destination ends without output after the query
            ' has already run.
            Select Case frmParams.ReportDestination
                Case OutputDestination.Spreadsheet
                    Dim headers As String() = New String() {"Agency ID", "Agency Name", "Clinic ID", "Clinic Name", _
                                                            "WIC Category", "Household ID", "State WIC ID", "First Name", _
                                                            "Last Name", "Date of Birth", "High Risk", "Certifying Staffmember"}

                    ' Each entry is "columns,format" and lines up with the twelve headers for A
                    ' through L. "@" keeps the ID columns as text, "#" formats household and state
                    ' IDs as numbers, and J gets a mm/dd/yyyy date format.
                    Dim excelColumns As String() = New String() {"A:A,@", "B:B,", "C:C,@", "D:D,", "E:E,", "F:F,#", _
                                                                 "G:G,#", "H:H,", "I:I,", "J:J,mm/dd/yyyy", "K:K,", _
                                                                 "L:L,"}

                    Dim oXcel = New Windows.Reporting.ExportToExcel
                    oXcel.SaveAsExcel(dsParticipantChartAudit, name, "OPR051", Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, _
                                      headers, bld, Me.UserId, excelColumns, subTitle, "", "")

                Case OutputDestination.File
                    Windows.Reporting.ReportManager.SendReportToFile(dsParticipantChartAudit, oParams.ToArray, reportFilePath, OutputFileFormat.Pdf, "")

                Case OutputDestination.Printer
                    ' The printer and preview paths both use landscape; printing is simplex.
                    Windows.Reporting.ReportManager.SendReportToPrinter(dsParticipantChartAudit, oParams.ToArray, reportFilePath, PrinterType.DotMatrix, 1, _
                                                                        WIC.Reporting.PaperOrientation.Landscape, DuplexSetting.Simplex)

                Case OutputDestination.PrintPreview
                    Windows.Reporting.ReportManager.SendReportToViewer(dsParticipantChartAudit, oParams.ToArray, reportFilePath, PrinterType.DotMatrix, ReportName, 1, _
                                                                       WIC.Reporting.PaperOrientation.Landscape, False)
            End Select
        Catch ex As Exception
            Throw ex
        Finally
            ' The dialog's values are read throughout the Try, so the form is disposed only here.
            frmParams.Dispose()
        End Try
    End Sub

#End Region

End Class
