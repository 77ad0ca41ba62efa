Partial Class dsBreastPumpIssuance
End Class
