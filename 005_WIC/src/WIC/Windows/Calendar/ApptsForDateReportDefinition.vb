' Describes an appointments-by-date listing to the reporting layer and supplies the table mapping
' it binds with. The constructor sets the display name, the fixed report path, the caller's
' parameters and the rows. It then attaches one subreport named "DateListing" that binds the same
' row collection. ApptsForDateReportMapping ties the "rptApptsForDate_TTX" table to
' "ScheduleListItem" and pairs seventeen fields by identical names.
Imports WIC.Calendar
Imports WIC.Reporting
Imports WIC.Participant

Namespace WIC.Windows.Calendar
    ''' <summary>
    ''' The same schedule list feeds both the main report and the "DateListing" subreport.
    ''' </summary>
    Public Class ApptsForDateReportDefinition
        Inherits TTXReportDefinition

        ''' <summary>
        ''' The path is built once per AppDomain from the application base directory, and "..\"
        ''' steps up to that folder's parent before entering Reports, so the .rpt must sit beside
        ''' the executable's folder rather than inside it.
        ''' </summary>
        Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptAppointmentforDateListing.rpt"

        Public Sub New(ByVal scheduleListitems As WIC.Calendar.ScheduleListItems, ByVal reportParameters As IReportParameter())
            Name = "Date Listing"
            ReportPath = ReportName
            Parameters = reportParameters
            Me.Data = scheduleListitems
            ' The main report and the subreport each get their own new mapping instance rather
            ' than sharing one.
            Me.TTXTableMapping = New ApptsForDateReportMapping
            Me.SubReportDefinitions = New SubReportDefinitions()
            Dim subreport = New SubReportDefinition()
            ' This name must match the subreport's name inside the .rpt file for the subreport to
            ' receive these rows.
            subreport.SubReportName = "DateListing"
            ' The subreport receives the very collection passed to the constructor, so both
            ' reports show the same rows.
            subreport.Data = scheduleListitems
            subreport.TTXTableMapping = New ApptsForDateReportMapping
            Me.SubReportDefinitions.Add(subreport)
        End Sub
    End Class

    Public Class ApptsForDateReportMapping
        Inherits TTXTableMapping

        Public Sub New()
            MyBase.New("rptApptsForDate_TTX", "ScheduleListItem")

            ' An upper bound of 16 gives seventeen slots, 0 to 16. Adding a mapping at index 17 needs
            ' this bound raised, or it throws IndexOutOfRangeException.
            Dim fieldMappings(16) As TTXFieldMapping
            ' The names match on both sides.
            fieldMappings(0) = New TTXFieldMapping("Date", "Date")
            fieldMappings(1) = New TTXFieldMapping("Time", "Time")
            fieldMappings(2) = New TTXFieldMapping("TypeId", "TypeId")
            fieldMappings(3) = New TTXFieldMapping("Typedescription", "Typedescription")
            fieldMappings(4) = New TTXFieldMapping("AppointmentResourceId", "AppointmentResourceId")
            fieldMappings(5) = New TTXFieldMapping("Resourcename", "Resourcename")
            fieldMappings(6) = New TTXFieldMapping("Householdid", "Householdid")
            fieldMappings(7) = New TTXFieldMapping("StateWicId", "StateWicId")
            fieldMappings(8) = New TTXFieldMapping("ClinicId", "ClinicId")
            fieldMappings(9) = New TTXFieldMapping("ClinicName", "ClinicName")
            ' Slots 10 and 11 are filled further down; the order of assignment does not matter,
            ' and all slots 0 to 16 end up set before the array is stored.
            fieldMappings(12) = New TTXFieldMapping("Telephone", "Telephone")
            fieldMappings(13) = New TTXFieldMapping("Comment", "Comment")
            fieldMappings(14) = New TTXFieldMapping("AuthRepFirstName", "AuthRepFirstName")
            fieldMappings(15) = New TTXFieldMapping("AuthRepMiddleName", "AuthRepMiddleName")
            fieldMappings(16) = New TTXFieldMapping("AuthRepLastName", "AuthRepLastName")
            fieldMappings(10) = New TTXFieldMapping("MemberName", "MemberName")
            fieldMappings(11) = New TTXFieldMapping("Wicstatuscode", "Wicstatuscode")
            ' The array is assigned as is, so a slot left unset would reach the base class as
            ' Nothing.
            Me.TTXFieldMappings = fieldMappings
        End Sub
    End Class
End Namespace
