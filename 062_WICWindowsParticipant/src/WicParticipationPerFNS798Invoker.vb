' Runs the participation-per-FNS-798 report. The constructor fixes the report file, help topic,
' landscape layout and dialog options. GetReportData copies the dialog's choices onto the invoker
' and fetches a DataSet from the participant services agent. GetReportDefinition turns that data
' into Crystal parameters and a flat Data_TTX column layout. It reads ReportBy and
' OutputDestination, which this class sets in GetReportData, so that call must come first.
Option Strict On
Option Explicit On
Option Infer Off

Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

'Class to handle the WicParticipationPerFns798 Report invocation
Public Class WicParticipationPerFNS798Invoker
    Inherits ReportInvoker

#Region "Private Enumerated Constants"
#End Region

#Region "Private Constants"
#End Region

#Region "Private Shared Variables"
#End Region

#Region "Private Class Variables"
#End Region

#Region "Private Instance Variables"
#End Region

#Region "Constructors"
    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As Icon)
        MyBase.New(ReportType, Icon)
        ' The report file is resolved one folder above the application's base directory, so moving
        ' the executable or the Reports folder changes where the file is looked for.
        ReportPath = (New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\ParticipationPer798.rpt")).ToString
        HelpTopicID = "200700"
        PaperOrientation = PaperOrientation.Landscape
        With InterfaceStyle
            .ShowMonthYear = True
            .ShowReportBy = True
            .ShowReportByState = True
            .ShowGranteeDropDown = True
            .ShowAgencyDropDown = True
            .ShowClinicListBox = True
            .ShowReportDestinationWithRawData = True
            ' ShowProgressDialog is also passed to the agent call in GetReportData, so it affects
            ' data retrieval as well as the dialog.
            .ShowProgressDialog = True
        End With
    End Sub
#End Region

#Region "Properties"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Overriden method to Retrieve the data by calling the Dataset function
    ''' </summary>
    ''' <param name="ReportDialog">The common report dialog that is used to 
    ''' collect parameters from the user </param>
    ''' <returns name="ReportData">Dataset that was returned from the business layer</returns>
    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
        ' Only frmReportDialogBase exposes the selections read below; any other form falls through
        ' to NotSupportedException.
        If TypeOf ReportDialog Is frmReportDialogBase Then
            Dim ReportDialogBase As frmReportDialogBase = CType(ReportDialog, frmReportDialogBase)
            OutputDestination = ReportDialogBase.OutputDestination
            ReportPeriod = ReportDialogBase.DisplayMonthYear
            ReportBy = ReportDialogBase.ReportBy
            ' Report-by is passed as its enum member name. The expression OutputDestination =
            ' OutputDestination.Data is a Boolean comparison passed as an argument, and it is true
            ' only when raw data output was chosen.
            Return Instance.ParticipantServicesAgent().GetWicParticipationPerFNS798(ReportDialogBase.YearMonth, ReportDialogBase.GranteeIDs, ReportDialogBase.AgencyIDs, ReportDialogBase.ServiceSiteIDs, System.Enum.GetName(GetType(StateOfficeReportEnum), ReportBy), OutputDestination = OutputDestination.Data, InterfaceStyle.ShowProgressDialog)
        End If
        Throw New System.NotSupportedException
    End Function

    Protected Overrides Function GetReportDefinition() As TTXReportDefinition
        Dim rptDef As TTXReportDefinition = MyBase.GetReportDefinition()

        'Define the default Crystal parameters
        Dim parms As List(Of ReportParameter) = rptDef.GetDefaultCrystalParameters(False)

        'Make a parameter to hold the names of each of our months in the top band of the flat looking file
        If Not ReportData Is Nothing AndAlso ReportData.Tables.Count > 0 Then
            ' Month captions come from the first table only, so with no data or no tables none of
            ' these parameters is added.
            Dim table As DataTable = ReportData.Tables(0)
            ' Columns M0 to M11 are looked up by name, and each one present becomes a parameter
            ' whose value is its caption. For example, a table with only M0 to M5 yields six
            ' parameters, and M12 or beyond is never checked.
            For index As Integer = 0 To 11
                Dim columnName As String = "M" & index
                If table.Columns.Contains(columnName) Then
                    Dim col As DataColumn = table.Columns(columnName)
                    parms.Add(New ReportParameter(col.ColumnName, col.Caption))
                End If
            Next
        End If

        ' The AVG value holds C/O and AVG separated by a carriage return.
        parms.Add(New ReportParameter("AVG", "C/O" & vbCr & "AVG"))
        parms.Add(New ReportParameter("ReportBy", System.Enum.GetName(GetType(StateOfficeReportEnum), ReportBy)))
        parms.Add(New ReportParameter("RowCount", CStr(rptDef.RowCount)))
        ''Define Table schema
        Dim fields As New List(Of TTXFieldMapping)
        fields.Add(New TTXFieldMapping("ParticipationCYM", "ParticipationCYM", "Participation Month", "@"))
        ' Grantee columns go in directly after ParticipationCYM, so when IncludeGrantees is true
        ' every later column moves two places along.
        If MyBase.IncludeGrantees Then
            fields.Add(New TTXFieldMapping("GranteeId", "GranteeId", "Grantee ID", "@"))
            fields.Add(New TTXFieldMapping("GranteeName", "GranteeName", "Grantee Name", "@"))
        End If
        fields.Add(New TTXFieldMapping("AgencyId", "AgencyId", "Agency ID", "@"))
        fields.Add(New TTXFieldMapping("AgencyName", "AgencyName", "Agency Name", "@"))
        fields.Add(New TTXFieldMapping("ServiceSiteId", "ServiceSiteId", "Clinic ID", "@"))
        fields.Add(New TTXFieldMapping("ServiceSiteName", "ServiceSiteName", "Clinic Name", "@"))
        fields.Add(New TTXFieldMapping("StateWicID", "StateWicID", "State WIC ID", "@", System.Drawing.ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("WicStatusCode", "WicStatusCode", "WIC Category Code", "@", System.Drawing.ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("WicStatus", "WicStatus", "WIC Category", "@"))
        fields.Add(New TTXFieldMapping("AmountBreastfedCode", "AmountBreastfedCode", "Amount Breastfed Code", "@", System.Drawing.ContentAlignment.BottomCenter))
        fields.Add(New TTXFieldMapping("AmountBreastfed", "AmountBreastfed", "Amount Breastfed", "@"))
        fields.Add(New TTXFieldMapping("Migrant", "Migrant", "Migrant", "@", System.Drawing.ContentAlignment.BottomCenter))

        ' This mapping, whose second name is String.Empty, replaces whatever mapping the base
        ' definition carried.
        Dim tableMap As New TTXTableMapping("Data_TTX", String.Empty)
        tableMap.TTXFieldMappings = fields.ToArray

        'Assign the column mapping to the report definition
        rptDef.TTXTableMapping = tableMap

        'Set Excel Column Ordinals
        If OutputDestination = OutputDestination.Data Then
            ' Ordinals are set only for raw data output, and only after rptDef already holds the
            ' final field list, including any grantee columns.
            DBUtil.SetOrdinals(ReportData, rptDef.GetColumnOrdinals)
        End If

        ' ToArray copies the list, so every parameter must be added before this line to reach the
        ' definition.
        rptDef.Parameters = parms.ToArray

        Return rptDef
    End Function
#End Region
End Class
