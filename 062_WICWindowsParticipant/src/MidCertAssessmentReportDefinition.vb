' Describes the mid-certification assessment report and supplies the field mapping its list items
' need. A shared constructor fixes the layout path once. Each instance then takes its title from
' the resource manager's report-title lookup and binds the items through
' MidCertAssessmentReportListItemReportMapping, defined below.
Imports WIC.Reporting
Imports WIC.Participant

Public Class MidCertAssessmentReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportFile As String

    ''' <summary>
    ''' Runs once before first use. If the base directory is C:\App\bin\, the path becomes
    ''' C:\App\bin\..\Reports\MidCertAssessment.rpt, which is the Reports folder beside bin.
    ''' </summary>
    Shared Sub New()
        Dim MyDomain As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportFile = _
            MyDomain.Append("..\Reports\MidCertAssessment.rpt").ToString()

    End Sub

    Public Sub New(ByVal Items As MidCertAssessmentReportListItems, _
                    ByVal reportParameters As IReportParameter())
        MyBase.Name = WIC.Common.ResourceManager.GetReportTitle(WIC.Common.CrystalReportTypeEnum.MidCertAssessment)
        MyBase.ReportPath = ReportFile
        MyBase.Parameters = reportParameters
        MyBase.Data = Items
        MyBase.TTXTableMapping = New MidCertAssessmentReportListItemReportMapping
    End Sub

End Class

''' <summary>
''' Maps each MidCertAssessmentReportListItem property to the same-named field of the
''' MidCertAssessment_TTX table, so the layout's field names and the item's property names must stay
''' identical.
''' </summary>
Public Class MidCertAssessmentReportListItemReportMapping
    Inherits TTXTableMapping
    Public Sub New()
        MyBase.New("MidCertAssessment_TTX", _
                   "MidCertAssessmentReportListItem")
        ' VB gives the upper bound, so this array holds 20 slots (0 to 19), one per field. Adding
        ' a field means raising the bound and filling the new index, or the last slot is left
        ' Nothing.
        Dim fieldMappings(19) As TTXFieldMapping
        fieldMappings(0) = New TTXFieldMapping("GranteeId", "GranteeId")
        fieldMappings(1) = New TTXFieldMapping("GranteeName", "GranteeName")
        fieldMappings(2) = New TTXFieldMapping("AgencyId", "AgencyId")
        fieldMappings(3) = New TTXFieldMapping("AgencyName", "AgencyName")
        fieldMappings(4) = New TTXFieldMapping("ServiceSiteId", "ServiceSiteId")
        fieldMappings(5) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        fieldMappings(6) = New TTXFieldMapping("WicStatus", "WicStatus")
        fieldMappings(7) = New TTXFieldMapping("WicStatusDescription", "WicStatusDescription")
        fieldMappings(8) = New TTXFieldMapping("HouseholdId", "HouseholdId")
        fieldMappings(9) = New TTXFieldMapping("StateWicId", "StateWicId")
        fieldMappings(10) = New TTXFieldMapping("ParticipantName", "ParticipantName")
        fieldMappings(11) = New TTXFieldMapping("DateOfBirth", "DateOfBirth")
        fieldMappings(12) = New TTXFieldMapping("AuthRepName", "AuthRepName")
        fieldMappings(13) = New TTXFieldMapping("FormattedTelephone1", "FormattedTelephone1")
        fieldMappings(14) = New TTXFieldMapping("FormattedTelephone2", "FormattedTelephone2")
        fieldMappings(15) = New TTXFieldMapping("LastDateToUse", "LastDateToUse")
        fieldMappings(16) = New TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate")
        fieldMappings(17) = New TTXFieldMapping("CertEndDate", "CertEndDate")
        fieldMappings(18) = New TTXFieldMapping("MidCertDueDate", "MidCertDueDate")
        fieldMappings(19) = New TTXFieldMapping("MidCertCompletedDate", "MidCertCompletedDate")
        TTXFieldMappings = fieldMappings
    End Sub
End Class
