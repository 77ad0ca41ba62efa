Partial Class dsEBTHouseholdIDRecord

End Class
