' Maps the goal setting report to its list item. Five identity and status pairs and a goal
' description come first. Then nine outcome counts follow, and each outcome except the set-goal
' count has a matching percent, giving twenty-three pairs.
Imports WIC.Reporting


Public Class GoalSettingReportMapping
    Inherits WIC.Reporting.TTXTableMapping

    Sub New()
        ' The base constructor runs first, as the language requires, fixing GoalSetting_TTX and
        ' GoalSettingListItem before the array is built.
        MyBase.New("GoalSetting_TTX", "GoalSettingListItem")

        ' Names are kept exactly as written on both sides, including AgecnyID and ServceSiteId.
        ' The case differs across sides in NoFollowUpCount to NoFollowupCount and
        ' NotSpecifiedPercent to NotspecifiedPercent. CategoryDescription maps to GoalDescription,
        ' and SetGoalCount has no percent partner.
        TTXFieldMappings = New TTXFieldMapping() _
        {
        New TTXFieldMapping("AgecnyID", "AgencyId"), _
        New TTXFieldMapping("ServiceSiteID", "ServceSiteId"), _
        New TTXFieldMapping("ServiceSiteName", "ServiceSiteName"), _
        New TTXFieldMapping("AgencyName", "AgencyName"), _
        New TTXFieldMapping("WicStatus", "WicStatus"), _
        New TTXFieldMapping("CategoryDescription", "GoalDescription"), _
        New TTXFieldMapping("SetGoalCount", "SetGoalCount"), _
        New TTXFieldMapping("MetGoalCount", "MetGoalCount"), _
        New TTXFieldMapping("ContinuesGoalCount", "ContinuesGoalCount"), _
        New TTXFieldMapping("MetGoalPoorOutcomeCount", "MetGoalPoorOutcomeCount"), _
        New TTXFieldMapping("TriedCount", "TriedCount"), _
        New TTXFieldMapping("NeverTriedCount", "NeverTriedCount"), _
        New TTXFieldMapping("TriedButStoppedCount", "TriedButStoppedCount"), _
        New TTXFieldMapping("NoFollowUpCount", "NoFollowupCount"), _
        New TTXFieldMapping("NotSpecifiedCount", "NotSpecifiedCount"), _
        New TTXFieldMapping("MetGoalPercent", "MetGoalPercent"), _
        New TTXFieldMapping("ContinuesGoalPercent", "ContinuesGoalPercent"), _
        New TTXFieldMapping("MetGoalPoorOutcomePercent", "MetGoalPoorOutcomePercent"), _
        New TTXFieldMapping("TriedPercent", "TriedPercent"), _
        New TTXFieldMapping("NeverTriedPercent", "NeverTriedPercent"), _
        New TTXFieldMapping("TriedButStoppedPercent", "TriedButStoppedPercent"), _
        New TTXFieldMapping("NoFollowUpPercent", "NoFollowupPercent"), _
        New TTXFieldMapping("NotSpecifiedPercent", "NotspecifiedPercent")}
    End Sub

End Class
