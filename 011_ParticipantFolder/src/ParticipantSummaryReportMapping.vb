' Maps eighteen fields of ParticipantSummaryReport_ttx to same-named members of
' ParticipantSummaryListItem, covering identity, household address and phone, certification dates
' and priority. ParticipantSummaryReportDefinition creates one instance for the main report and
' another for the PartSummCert subreport, both over ParticipantSummaryListItems, so an edit here
' changes both.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class ParticipantSummaryReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("ParticipantSummaryReport_ttx", "ParticipantSummaryListItem")

        ' MyBase.New has to be the first statement of the constructor, so this list can only be
        ' assigned after it. The StateWicId, CertStartDate and CertEndDate names here are the same
        ' ones the Prt mappings for the other summary subreports carry.
        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("HouseholdId", "HouseholdId"), _
                            New TTXFieldMapping("LastName", "LastName"), _
                            New TTXFieldMapping("FirstName", "FirstName"), _
                            New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                            New TTXFieldMapping("DateOfBirth", "DateOfBirth"), _
                            New TTXFieldMapping("CertStartDate", "CertStartDate"), _
                            New TTXFieldMapping("CertEffectiveDate", "CertEffectiveDate"), _
                            New TTXFieldMapping("CertEndDate", "CertEndDate"), _
                            New TTXFieldMapping("Address", "Address"), _
                            New TTXFieldMapping("StateCd", "StateCd"), _
                            New TTXFieldMapping("ZipCode", "ZipCode"), _
                            New TTXFieldMapping("CountyCode", "CountyCode"), _
                            New TTXFieldMapping("Telephone1", "Telephone1"), _
                            New TTXFieldMapping("AltAuthRepname", "AltAuthRepname"), _
                            New TTXFieldMapping("Description", "Description"), _
                            New TTXFieldMapping("CertAssignedPriority", "CertAssignedPriority"), _
                            New TTXFieldMapping("City", "City")}
    End Sub

End Class
