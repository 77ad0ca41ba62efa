' Produces the statewide education summary report for a March or September reporting month,
' because every other month is excluded in the dialog. GetReportData runs the service call on a
' BackgroundReportProgressWorker through the GetReportDataProc handler. It passes the dialog
' selections in an object array whose fourth slot carries the result back. The returned items are
' regrouped according to the report-by choice and converted to a DataSet. GetReportDefinition
' attaches that data with heading, period and user parameters and a dedicated contact table
' mapping.
Imports WIC.Common
Imports WIC.Reporting
Imports System.Text
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.CaseloadMgmt
Imports System.Windows.Forms
Imports DRALENIA.BPDS

Public Class StatewideEducationReportInvoker
    Inherits WIC.Windows.Reporting.ReportInvoker

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal Icon As System.Drawing.Icon)
        MyBase.New(ReportType, Icon)
        ReportPath = New StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\StatewideEducationSummary.rpt").ToString()
        HelpKeyword = "SO\Generate_Statewide_Education_Summary_SCREEN.htm"
        PaperOrientation = PaperOrientation.Landscape
        With InterfaceStyle
            .ShowMonthYear = True
            .ExcludeJAN = True
            .ExcludeFEB = True
            .ExcludeAPR = True
            .ExcludeMAY = True
            .ExcludeJUN = True
            .ExcludeJUL = True
            .ExcludeAUG = True
            .ExcludeOCT = True
            .ExcludeNOV = True
            .ExcludeDEC = True
            .ShowReportBy = True
            .ShowReportByState = True
            .ShowReportByAll = True
            .ShowAgencyDropDown = True
            .ShowReportDestination = True
            .ShowProgressDialog = True
        End With

    End Sub

    Protected Overrides Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
        If TypeOf ReportDialog Is frmReportDialogBase Then

            Dim rpt As frmReportDialogBase = DirectCast(ReportDialog, frmReportDialogBase)
            Me.OutputDestination = rpt.OutputDestination
            Me.ReportPeriod = rpt.DisplayMonthYear

            ' Stays Nothing unless the worker's handler stores a result in args(3).
            Dim itms As StatewideEducationContactsListItems = Nothing

            ' use our background progress worker to remain responsive
            Dim worker As New BackgroundReportProgressWorker(InterfaceStyle.ShowProgressDialog)

            AddHandler worker.ProcessData, AddressOf GetReportDataProc

            ' Slots 0 to 2 are the handler's inputs, in the order it reads them. Slot 3 is left
            ' empty for the handler's result and is read back once RunWorker returns.
            Dim args() As Object = {rpt.AgencyIDs, rpt.Month, rpt.Year, Nothing}
            worker.RunWorker(args)
            itms = DirectCast(args(3), StatewideEducationContactsListItems)

            ' With no result the caller gets Nothing rather than an empty data set.
            If itms Is Nothing Then
                Return Nothing
            End If

            ' AC relabels every item with AgencyId ZZZ and an empty agency name, so all agencies
            ' collapse under the single statewide code.
            If rpt.ReportBy = StateOfficeReportEnum.AC Then
                For Each itm As StatewideEducationContactsListItem In itms
                    itm.AgencyId = "ZZZ"
                    itm.AgencyName = String.Empty
                Next
            ElseIf rpt.ReportBy = StateOfficeReportEnum.ST Then
                ' we want two records for Statewide, so the first duplicates and is the Statewide record (AgencyID ZZZ)
                Dim newItms As New StatewideEducationContactsListItems()
                ' The originals are kept and a ZZZ copy of each is appended, so 5 fetched items
                ' become 10 records: the agency-level rows followed by a statewide set.
                newItms.AddRange(itms)
                For Each itm As StatewideEducationContactsListItem In itms
                    ' Copies are new objects, so relabelling them leaves the agency-level
                    ' originals unchanged. Only the fields listed below carry over.
                    Dim newItm As New StatewideEducationContactsListItem()
                    newItm.AgencyId = "ZZZ"
                    newItm.AgencyName = String.Empty
                    newItm.CertEndDate = itm.CertEndDate
                    newItm.Flag = itm.Flag
                    newItm.ParticipantCount = itm.ParticipantCount
                    newItm.ServiceSiteId = itm.ServiceSiteId
                    newItm.ServiceSiteName = itm.ServiceSiteName
                    newItm.WicStatus = itm.WicStatus
                    newItms.Add(newItm)
                Next
                itms = newItms
            End If

            ' Any other report-by value passes the items through unchanged before they are
            ' converted to a DataSet.
            Return ObjectTranslator.toDataSet(itms, GetType(StatewideEducationContactsListItems), GetType(StatewideEducationContactsListItem))
        Else
            Throw New NotSupportedException()
        End If
    End Function

    ''' <summary>
    ''' Runs as the worker's ProcessData handler. It reads agency IDs, month and year from the
    ''' argument array, shows the Retrieving label, calls the caseload service and stores the
    ''' deserialized item list in slot 3.
    ''' </summary>
    Private Sub GetReportDataProc(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim worker As BackgroundReportProgressWorker = DirectCast(sender, BackgroundReportProgressWorker)
        Dim agencyIds As String = CStr(e.Argument(0))
        ' Month and year arrive as strings and are converted with CInt, so non-numeric values
        ' throw here.
        Dim monththString As String = CStr(e.Argument(1))
        Dim yearString As String = CStr(e.Argument(2))
        Dim data As String

        worker.SetLabel(BackgroundReportProgressWorker.LabelTextEnum.Retrieving)

        ' refresh data using background progress worker
        data = ServiceAgents.ServiceInstance.CaseLoadServices.GetStatewideEducationContacts(agencyIds, CInt(monththString), CInt(yearString))
        e.Argument(3) = ObjectTranslator.fromXML(data, GetType(StatewideEducationContactsListItems))
    End Sub

    'Override the GetReportDefinition so we can add parameters to the report that are not referenced in the Selection Criteria.
    Protected Overrides Function GetReportDefinition() As TTXReportDefinition
        ' Parameter values come from the base definition's StateName, Period and UserName rather
        ' than from the invoker's own properties.
        Dim retVal As TTXReportDefinition = MyBase.GetReportDefinition
        Dim params As New List(Of ReportParameter)
        params.Add(New ReportParameter("RPTHEADING", retVal.StateName))
        params.Add(New ReportParameter("REPORTPERIOD", retVal.Period))
        params.Add(New ReportParameter("USERNAME", retVal.UserName))

        retVal.TTXTableMapping = New StatewideEducationContactReportMapping

        retVal.Parameters = params.ToArray
        retVal.Data = Me.ReportData
        Return retVal
    End Function
End Class
