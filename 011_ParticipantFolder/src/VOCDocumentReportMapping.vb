' Maps the participant name parts, StateWICID and HouseholdID of VOCDocument_ttx, each to a member
' of the same name; VOCDocumentReportDefinition uses it for the main report over
' Participant.Member.
Option Strict On
Option Explicit On

Imports WIC.Reporting

Public Class VOCDocumentReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("VOCDocument_ttx", "BloodWork")

        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("FirstName", "FirstName"), _
                           New TTXFieldMapping("LastName", "LastName"), _
                            New TTXFieldMapping("MiddleInitial", "MiddleInitial"), _
                            New TTXFieldMapping("StateWICID", "StateWICID"), _
                             New TTXFieldMapping("HouseholdID", "HouseholdID")}

    End Sub

End Class
