Partial Public Class dsYearToDateParticipationOutlays


End Class
