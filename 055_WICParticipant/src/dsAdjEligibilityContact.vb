Partial Public Class dsAdjEligibilityContact

End Class
