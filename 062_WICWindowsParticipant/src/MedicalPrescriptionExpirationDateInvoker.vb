' Runs the medical prescription expiration report from a Crystal report file in landscape. The
' constructor sets the file path and which dialog controls are shown. GetReportData reads dates,
' scope and destination from a frmReportDialogBase, or uses FromDate and ToDate when there is
' none. It fetches the list items and turns them into a DataSet whose first table is named
' RxExpiration_TTX. GetReportDefinition maps that table's columns by the same name. The
' OutputDestination set in GetReportData decides whether GetReportDefinition also sets spreadsheet
' column ordinals.
Imports WIC.Windows.Reporting
Imports WIC.CaseloadMgmt
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.ServiceAgents
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Text

''' <summary>
''' Lists the participants' medical prescriptions (special formula and medical foods) whose end
''' date falls in the chosen date range, by agency and clinic, with physician and reason.
''' </summary>
Public Class MedicalPrescriptionExpirationDateInvoker
    Inherits ReportInvoker

    Sub New( _
     ByVal ReportType As CrystalReportTypeEnum, _
     ByVal Icon As System.Drawing.Icon)

        MyBase.New(ReportType, Icon)

        ' The path is relative to the base directory. If the base directory is X\bin\, the file is
        ' read from X\Reports.
        ReportPath = New StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\MedicalPrescriptionExpirationDate.rpt").ToString()
        PaperOrientation = WIC.Reporting.PaperOrientation.Landscape
        With MyBase.InterfaceStyle
            .ShowDateRange = True
            ' The grantee choice appears only when IncludeGrantees is set. This matches the
            ' grantee columns added in GetReportDefinition.
            .ShowGranteeDropDown = Me.IncludeGrantees
            .ShowAgencyDropDown = True
            .ShowClinicListBox = True
            .ShowReportDestinationWithSpreadSheet = True
        End With

    End Sub

#Region " Methods "

    ''' <summary>
    ''' With a dialog, the user's dates, grantee, agency and clinic choices filter the data.
    ''' Without one, the dates are FromDate and ToDate and there is no grantee, agency or clinic
    ''' filter.
    ''' </summary>
    Protected Overrides Function GetReportData(ByVal ReportDialog As Form) As System.Data.DataSet
        Dim ListItems As MedicalPrescriptionRxExpirationListItems

        ' Any other kind of form, or Nothing, takes the Else branch with the current FromDate and
        ' ToDate.
        If TypeOf ReportDialog Is WIC.Windows.Common.frmReportDialogBase Then
            Dim rptdlgbase As WIC.Windows.Common.frmReportDialogBase = CType(ReportDialog, WIC.Windows.Common.frmReportDialogBase)
            ' OutputDestination is stored here because GetReportDefinition reads it later to
            ' decide on spreadsheet ordinals.
            OutputDestination = rptdlgbase.OutputDestination
            FromDate = rptdlgbase.ApplicationFromDate
            ToDate = rptdlgbase.ApplicationToDate
            ReportPeriod = rptdlgbase.DisplayDateRange
            ' The two ReportType comparisons tell the service which of the two report types is
            ' running; for any other type both are False. The last flag is True only when the
            ' output goes to a spreadsheet.
            ListItems = ServiceAgents.Instance.ParticipantServicesAgent().GetMedicalPrescriptionsRxExpirationReportData(FromDate, ToDate, rptdlgbase.GranteeIDs, rptdlgbase.AgencyIDs, rptdlgbase.ServiceSiteIDs, Me.ReportType = CrystalReportTypeEnum.MedicalPrescriptionExpirationDate, Me.ReportType = CrystalReportTypeEnum.MedicalPrescriptionExpirationDateInState, OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet)
        Else
            ' The escaped slashes in "MM\/dd\/yyyy" give literal slashes whatever the culture's
            ' date separator.
            ReportPeriod = FromDate.ToString("MM\/dd\/yyyy") & " - " & ToDate.ToString("MM\/dd\/yyyy")
            ' The grantee, agency and site arguments are left out, so no scope filter is passed.
            ' The spreadsheet flag is also omitted on this path.
            ListItems = ServiceAgents.Instance.ParticipantServicesAgent().GetMedicalPrescriptionsRxExpirationReportData(FromDate, ToDate, , , , Me.ReportType = CrystalReportTypeEnum.MedicalPrescriptionExpirationDate, Me.ReportType = CrystalReportTypeEnum.MedicalPrescriptionExpirationDateInState)
        End If

        Dim dsReportData As DataSet = ObjectTranslator.toDataSet(ListItems, GetType(MedicalPrescriptionRxExpirationListItems), GetType(MedicalPrescriptionRxExpirationListItem))
        ' A Nothing DataSet is passed straight back to the caller.
        If dsReportData Is Nothing Then Return Nothing

        ' This name must match the TTXTableMapping built in GetReportDefinition.
        If dsReportData.Tables.Count > 0 Then
            dsReportData.Tables(0).TableName = "RxExpiration_TTX"
        End If
        Return dsReportData
    End Function

    Protected Overrides Function GetReportDefinition() As TTXReportDefinition

        Dim rdTTX As TTXReportDefinition = MyBase.GetReportDefinition
        ' This instance is used only inside the lambdas given to GetPropertyName. The mapped names
        ' therefore follow the list item's property names.
        Dim rpField As New MedicalPrescriptionRxExpirationListItem
        Dim FieldDefinitions As New List(Of TTXFieldMapping)

        ' Grantee columns come first, and only when IncludeGrantees is set.
        If Me.IncludeGrantees Then
            FieldDefinitions.Add(New TTXFieldMapping(WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeId), WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeId), "Grantee ID", "@"))
            FieldDefinitions.Add(New TTXFieldMapping(WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeName), WIC.Common.Utilities.GetPropertyName(Function() rpField.GranteeName), "Grantee Name", "@"))
        End If
        ' The array order is the column order. Each entry pairs a property name with its heading,
        ' and "@" is the text format.
        For Each field As KeyValuePair(Of String, String) In New KeyValuePair(Of String, String)() { _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.AgencyId), "Agency ID"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.AgencyName), "Agency Name"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.ServiceSiteId), "Clinic ID"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.ServiceSiteName), "Clinic Name"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.StateWicId), "State WIC ID"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.ParticipantName), "Participant Name"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.Description), "Prescription Item"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.PhysicianName), "Physician"), _
            New KeyValuePair(Of String, String)(WIC.Common.Utilities.GetPropertyName(Function() rpField.Reason), "Reason")}
            ' Source and target use the same property name, so the DataSet columns must keep the
            ' list item's property names.
            FieldDefinitions.Add(New TTXFieldMapping(field.Key, field.Key, field.Value, "@"))
        Next
        ' The date columns use the month/day/year format and bottom-centre alignment, unlike the
        ' text columns above.
        FieldDefinitions.Add(New TTXFieldMapping(WIC.Common.Utilities.GetPropertyName(Function() rpField.PrescriptionEndDate), WIC.Common.Utilities.GetPropertyName(Function() rpField.PrescriptionEndDate), "Prescription End Date", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))
        FieldDefinitions.Add(New TTXFieldMapping(WIC.Common.Utilities.GetPropertyName(Function() rpField.LastDateToUse), WIC.Common.Utilities.GetPropertyName(Function() rpField.LastDateToUse), "Last Date to Use", "MM\/dd\/yyyy", ContentAlignment.BottomCenter))

        ' This table name must equal the one given to Tables(0) in GetReportData.
        Dim tmapping As New TTXTableMapping("RxExpiration_TTX", "")
        tmapping.TTXFieldMappings = FieldDefinitions.ToArray()
        rdTTX.TTXTableMapping = tmapping

        ' Column ordinals are applied only for spreadsheet output, from the order the mappings
        ' were added.
        If OutputDestination = WIC.Reporting.OutputDestination.Spreadsheet Then
            DBUtil.SetOrdinals(Me.ReportData, rdTTX.GetColumnOrdinals())
        End If

        ' The default Crystal parameters are taken with False as their argument, and the list is
        ' stored as an array.
        rdTTX.Parameters = rdTTX.GetDefaultCrystalParameters(False).ToArray()
        Return rdTTX
    End Function

#End Region

End Class
