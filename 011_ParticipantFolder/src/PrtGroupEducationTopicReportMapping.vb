' Maps StateWicId, ContactDate, TopicCD, Description, CONTACTMETHOD and the certification start
' and end dates of PrtGroupEducationTopicList_ttx to same-named members of PrtGeTopicListItem;
' ParticipantSummaryReportDefinition binds it to PrtGeTopicListItems for the PartSummEducation
' subreport.
Option Strict On
Option Explicit On

Imports WIC.Reporting
Imports WIC.FoodInstruments
Imports WIC.Participant

Public Class PrtGroupEducationTopicReportMapping
    Inherits TTXTableMapping

    Public Sub New()

        'this needs to match the table name in ttx
        MyBase.New("PrtGroupEducationTopicList_ttx", "PrtGeTopicListItem")

        TTXFieldMappings = New TTXFieldMapping() _
                           {New TTXFieldMapping("StateWicId", "StateWicId"), _
                            New TTXFieldMapping("ContactDate", "ContactDate"), _
                             New TTXFieldMapping("TopicCD", "TopicCD"), _
                              New TTXFieldMapping("Description", "Description"), _
                               New TTXFieldMapping("CertStartDate", "CertStartDate"), _
                            New TTXFieldMapping("CertEndDate", "CertEndDate"), _
                             New TTXFieldMapping("CONTACTMETHOD", "CONTACTMETHOD")}

    End Sub

End Class
