Partial Class dsReportedParticipation
End Class
