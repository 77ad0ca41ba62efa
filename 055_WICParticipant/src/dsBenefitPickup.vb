Partial Class dsBenefitPickup
End Class
