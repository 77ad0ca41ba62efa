Partial Class dsEBTMAROverride
#Region "Local member variables"

#End Region
End Class
