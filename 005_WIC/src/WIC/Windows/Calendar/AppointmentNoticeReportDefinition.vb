' Builds the definition for appointment notices, choosing one of eight report files. The choice
' depends on three inputs: letter or postcard, schedule/reschedule or missed, and Spanish or
' English. The appointment list feeds the main report through one shared table mapping. Only
' letters also carry a member address subreport, fed from the separate address list. All eight
' paths are computed once per application domain, from the base directory plus a parent-relative
' Reports folder.
Imports WIC.Calendar
Imports WIC.Reporting
Imports WIC.Participant

Namespace WIC.Windows.Calendar
	Public Class AppointmentNoticeReportDefinition
		Inherits TTXReportDefinition

        ''' <summary>
        ''' Each path resolves to a Reports folder beside the base directory's folder, because of
        ''' the "..\" segment.
        ''' </summary>
        Private Shared ReadOnly MissedPostCardReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptMissedAppointmentPostcardReport.rpt"
        Private Shared ReadOnly MissedPostCardReportNameSpanish As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptMissedAppointmentPostcardReportSpanish.rpt"
        Private Shared ReadOnly MissedLetterReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptMissedAppointmentLetterReport.rpt"
        Private Shared ReadOnly MissedLetterReportNameSpanish As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptMissedAppointmentLetterReportSpanish.rpt"
        Private Shared ReadOnly ScheduleLetterReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptScheduleRescheduleAppointmentNoticeLetter.rpt"
        Private Shared ReadOnly ScheduleLetterReportNameSpanish As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptScheduleRescheduleAppointmentNoticeLetterSpanish.rpt"
        Private Shared ReadOnly SchedulePostcardReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptScheduleRescheduleAppointmentNoticePostcard.rpt"
        Private Shared ReadOnly SchedulePostcardReportNameSpanish As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptScheduleRescheduleAppointmentNoticePostcardSpanish.rpt"

        ''' <summary>
        ''' The subData argument is used only when isLetter is True; postcards ignore it.
        ''' </summary>
        Public Sub New(ByVal data As WIC.Calendar.AppointmentListItems, ByVal subData As WIC.Participant.MemberAddressInfoListItems, ByVal reportParameters As IReportParameter(), ByVal isLetter As Boolean, ByVal formMode As FormModeEnum, ByVal IsSpanish As Boolean)
            Name = "Appointment Notice Letter"

            ' The selection is a three-level test. Example: isLetter True, formMode fmReschedule,
            ' IsSpanish False gives ScheduleLetterReportName. Example: isLetter False, formMode
            ' fmSchedule, IsSpanish True gives SchedulePostcardReportNameSpanish.
            If isLetter = True Then
                ' Only fmSchedule and fmReschedule count as scheduling. Every other form mode
                ' falls through to the missed-appointment reports.
                If (formMode = FormModeEnum.fmSchedule) Or (formMode = FormModeEnum.fmReschedule) Then 'to handle Schedule Letter process
                    If IsSpanish Then 'to handle Schedule letter process in Spanish
                        ReportPath = ScheduleLetterReportNameSpanish
                    Else
                        ReportPath = ScheduleLetterReportName
                    End If
                Else
                    If IsSpanish Then 'to handle Missed letter process in Spanish
                        ReportPath = MissedLetterReportNameSpanish
                    Else
                        ReportPath = MissedLetterReportName
                    End If
                End If
                Parameters = reportParameters
                Me.Data = data
                Me.TTXTableMapping = New AppointmentNoticeReportMapping

                ' A fresh subreport collection is created here before the address subreport is
                ' added, so each letter definition holds exactly one subreport.
                Me.SubReportDefinitions = New SubReportDefinitions()

                Dim subReport = New SubReportDefinition()

                ' SubReportName must match the subreport name in the letter report files. The
                ' address rows are mapped separately from the main appointment rows.
                subReport.SubReportName = "ApptNoticeMemAddr"
                subReport.Data = subData
                subReport.TTXTableMapping = New MemberAddressSubReportMapping
                Me.SubReportDefinitions.Add(subReport)
            Else
                If (formMode = FormModeEnum.fmSchedule) Or (formMode = FormModeEnum.fmReschedule) Then 'to handle Schedule PostCard process
                    If IsSpanish Then 'to handle Schedule PostCard process in Spanish
                        ReportPath = SchedulePostcardReportNameSpanish
                    Else
                        ReportPath = SchedulePostcardReportName
                    End If
                Else
                    If IsSpanish Then 'to handle Missed PostCard process in Spanish
                        ReportPath = MissedPostCardReportNameSpanish
                    Else
                        ReportPath = MissedPostCardReportName
                    End If
                End If
                Parameters = reportParameters
                Me.Data = data
                Me.TTXTableMapping = New AppointmentNoticeReportMapping
            End If
        End Sub

	End Class

    ''' <summary>
    ''' Maps the AppointmentNotice_TTX table to AppointmentListItem properties; both the letter and
    ''' postcard reports use it.
    ''' </summary>
    Public Class AppointmentNoticeReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("AppointmentNotice_TTX", "AppointmentListItem")

            ' Every pair here uses the same name on both sides, so a renamed list item property
            ' needs a matching change in both strings.
            Me.TTXFieldMappings = New TTXFieldMapping() {New TTXFieldMapping("MemberName", "MemberName"), New TTXFieldMapping("ClinicName", "ClinicName"), New TTXFieldMapping("AppointmentDate", "AppointmentDate"), New TTXFieldMapping("AppointmentTime", "AppointmentTime"), New TTXFieldMapping("StateWicId", "StateWicId"), New TTXFieldMapping("AgencyAddress", "AgencyAddress"), New TTXFieldMapping("AgencyCity", "AgencyCity")}
        End Sub
    End Class
End Namespace
