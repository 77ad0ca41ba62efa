' Defines the master calendar report and the field mappings that feed calendar list items into
' report tables. MasterCalendarReportDefinition points at a fixed report file and takes
' caller-supplied parameters. It attaches one subreport that gets the same data, and both use
' MasterCalendarReportMapping. Each mapping class passes a TTX table name and a list item type
' name to its base constructor, then fills a field mapping array that becomes TTXFieldMappings.
Imports WIC.Calendar
Imports WIC.Reporting

Public Class MasterCalendarReportDefinition
    Inherits WIC.Reporting.TTXReportDefinition

    ''' <summary>
    ''' Built from the application base directory, so the report file is looked for in a Reports
    ''' folder one level above it.
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\rptMasterCalendar.rpt"

    Public Sub New(ByVal masterCalendarListItems As WIC.Calendar.MasterCalendarListItems, ByVal reportParameters() As WIC.Reporting.IReportParameter)
        MyBase.Name = "Master Calendar Report"
        MyBase.ReportPath = ReportName
        MyBase.Parameters = reportParameters
        MyBase.Data = masterCalendarListItems
        MyBase.TTXTableMapping = New MasterCalendarReportMapping()

        ' The subreport collection is created here before Add. The subreport is given the same
        ' list items as the main report, with its own new mapping instance.
        MyBase.SubReportDefinitions = New WIC.Reporting.SubReportDefinitions
        Dim subreport1 As New WIC.Reporting.SubReportDefinition

        subreport1.SubReportName = "ClinicIdReport"
        subreport1.Data = masterCalendarListItems
        subreport1.TTXTableMapping = New MasterCalendarReportMapping()

        MyBase.SubReportDefinitions.Add(subreport1)
    End Sub
End Class

Public Class ClinicDetailCalendarReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("ClinicCalendar_TTX", "ClinicDetailCalendarListItem")

        ' VB array bounds are inclusive, so (10) gives eleven slots, 0 through 10, and each one is
        ' filled below. A new field needs the bound raised, or its assignment goes out of range.
        Dim FieldMappings(10) As WIC.Reporting.TTXFieldMapping

        ' The two names in every pair here are identical, so the list item field and the table
        ' field must be spelled the same.
        FieldMappings(0) = New WIC.Reporting.TTXFieldMapping("RecId", "RecId")
        FieldMappings(1) = New WIC.Reporting.TTXFieldMapping("ClinicId", "ClinicId")
        FieldMappings(2) = New WIC.Reporting.TTXFieldMapping("ClinicName", "ClinicName")
        FieldMappings(3) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        FieldMappings(4) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        FieldMappings(5) = New WIC.Reporting.TTXFieldMapping("ClassDate", "ClassDate")
        FieldMappings(6) = New WIC.Reporting.TTXFieldMapping("ClassYrMth", "ClassYrMth")
        FieldMappings(7) = New WIC.Reporting.TTXFieldMapping("StartTime", "StartTime")
        FieldMappings(8) = New WIC.Reporting.TTXFieldMapping("EndTime", "EndTime")
        FieldMappings(9) = New WIC.Reporting.TTXFieldMapping("ClassTypeId", "ClassTypeId")
        FieldMappings(10) = New WIC.Reporting.TTXFieldMapping("Topic", "Topic")

        TTXFieldMappings = FieldMappings

    End Sub

End Class

Public Class GroupClassCalendarReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("ClinicClassCalendar_TTX", "GroupClassCalendarListItem")

        ' Bound 5 gives six entries, 0 to 5, matching the six fields mapped below.
        Dim fieldMappings(5) As WIC.Reporting.TTXFieldMapping

        fieldMappings(0) = New WIC.Reporting.TTXFieldMapping("AgencyInfo", "AgencyInfo")
        fieldMappings(1) = New WIC.Reporting.TTXFieldMapping("ClinicInfo", "ClinicInfo")
        fieldMappings(2) = New WIC.Reporting.TTXFieldMapping("ClassDate", "ClassDate")
        fieldMappings(3) = New WIC.Reporting.TTXFieldMapping("ClassTime", "ClassTime")
        fieldMappings(4) = New WIC.Reporting.TTXFieldMapping("ResourceName", "ResourceName")
        fieldMappings(5) = New WIC.Reporting.TTXFieldMapping("Topic", "Topic")

        TTXFieldMappings = fieldMappings

    End Sub
End Class

Public Class MasterCalendarReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Public Sub New()
        MyBase.New("MasterCalendar_TTX", "MasterCalendarListItem")

        Dim FieldMappings(5) As WIC.Reporting.TTXFieldMapping

        FieldMappings(0) = New WIC.Reporting.TTXFieldMapping("ClinicId", "ClinicId")
        FieldMappings(1) = New WIC.Reporting.TTXFieldMapping("ClinicName", "ClinicName")
        FieldMappings(2) = New WIC.Reporting.TTXFieldMapping("AgencyId", "AgencyId")
        FieldMappings(3) = New WIC.Reporting.TTXFieldMapping("AgencyName", "AgencyName")
        FieldMappings(4) = New WIC.Reporting.TTXFieldMapping("Date", "Date")
        FieldMappings(5) = New WIC.Reporting.TTXFieldMapping("HolidayDescription", "HolidayDescription")

        TTXFieldMappings = FieldMappings

    End Sub

End Class
