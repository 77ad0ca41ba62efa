' Describes the upcoming appointments list, setting the name, path, parameters and appointment
' rows, and attaching a new UpcomingApptsReportMapping.
Imports WIC.Calendar
Imports WIC.Reporting

Namespace WIC.Windows.Calendar
    ''' <summary>
    ''' Upcoming appointments list. Rows map through UpcomingApptsReportMapping, and the caller
    ''' supplies the parameters.
    ''' </summary>
    Public Class UpcomingApptsReportDefinition
        Inherits TTXReportDefinition

        ''' <summary>
        ''' This file name, UpComingApp.rpt, does not follow the "rpt" prefix that the other
        ''' definitions use, and it is resolved from the parent of the base directory.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\UpComingApp.rpt"

        Public Sub New(ByVal data As WIC.Calendar.AppointmentListItems, ByVal reportParameters As IReportParameter(), ByVal UseGroupByResourceVersion As Boolean)
            Name = "Upcoming Appointments List"
            If UseGroupByResourceVersion Then
                ReportPath = ReportName
            Else
                ReportPath = ReportName
            End If
            Parameters = reportParameters
            Me.Data = data
            Me.TTXTableMapping = New UpcomingApptsReportMapping
        End Sub
    End Class
End Namespace
