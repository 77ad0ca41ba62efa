' Maps eight delayed blood work fields onto BloodWork_ttx, all with matching names. They cover
' participant ID and name, possible termination date, result date, and agency and clinic
' identifiers.
Imports WIC.Reporting

Public Class DelayedBloodWorkReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("BloodWork_ttx", "BloodWorkListItem")
        ' The bound of 7 gives eight slots, all filled below.
        Dim fields(7) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        fields(1) = New TTXFieldMapping("PossibleTerminationDate", "PossibleTerminationDate")
        fields(2) = New TTXFieldMapping("ParticipantName", "ParticipantName")
        fields(3) = New TTXFieldMapping("ResultDate", "ResultDate")
        fields(4) = New TTXFieldMapping("AgencyName", "AgencyName")
        fields(5) = New TTXFieldMapping("ServiceSiteName", "ServiceSiteName")
        fields(6) = New TTXFieldMapping("ClinicId", "ClinicId")
        fields(7) = New TTXFieldMapping("AgencyId", "AgencyId")
        TTXFieldMappings = fields

    End Sub
End Class
